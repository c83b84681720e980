' Runs one fight between the player and the monsters stored at the player's current location, in
' one of three modes chosen by pintBattleMode. Load rolls every attack of every round up front.
' PLAYEREXP and MONEXP pick an outcome from the experience gap, and DISPLAYPLAYERWORD and
' DISPLAYMONWORD append a message, an event code and, for monster blows, a damage source to three
' parallel queue arrays. Timer1 then plays one queued entry per tick and applies its damage. A
' death drops the rest of the queue and queues a defeat or victory entry instead. Shared game
' arrays such as paintPlayer, paintMon and paintCMon are read when the form is built and written
' back as HP, coins and experience change, while pstrBattle collects a summary.
Option Explicit On
Public Class frmBattle

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Field initializers run when the form object is created, so these copy the player's stats
    ''' from paintPlayer once, before Load. paintPlayer(1), (3) and (4) are indices into pastrRank
    ''' and pastrItem. The combat code works on these copies and writes mintHP back to
    ''' paintPlayer(9).
    ''' </summary>
    Dim mstrRank As String = pastrRank(paintPlayer(1))
    Dim mintExp As Integer = paintPlayer(2)
    Dim mstrWeapon As String = pastrItem(paintPlayer(3))
    Dim mstrArmour As String = pastrItem(paintPlayer(4))
    Dim mintHP As Integer = paintPlayer(9)
    ''' <summary>
    ''' Holds the HP at the start of the battle and is never changed; Timer1_Tick compares
    ''' paintPlayer(9) against it to set pblnHpReduce once the player has lost health.
    ''' </summary>
    Dim mintHPOriginal As Integer = paintPlayer(9)
    Dim mintMaxHP As Integer = paintPlayer(10)
    Dim mintStrength As Integer = paintPlayer(11)
    Dim mintDexterity As Integer = paintPlayer(12)
    Dim mintIntell As Integer = paintPlayer(13)
    ''' <summary>
    ''' Number of PLAYEREXP rolls in each player turn; SETPLAYERATTACK recalculates it before the
    ''' rounds are built in modes 1 and 2.
    ''' </summary>
    Dim mintAttack As Integer = 1
    ''' <summary>
    ''' Running total of the damage the player dealt, used only for the end-of-battle summary in
    ''' pstrBattle.
    ''' </summary>
    Dim mintMonwound As Integer = 0

    Dim strMonname As String
    Dim mstrMonName As String
    Dim mstrMonWeapon As String
    ''' <summary>
    ''' ASSIGNMONVAR fills these from the monster in one slot, and they are overwritten whenever
    ''' another slot is loaded.
    ''' </summary>
    Dim mintMonExp As Long
    Dim mintMonHP As Integer
    Dim mintMonStrength As Integer
    Dim mintMonIntel As Integer
    Dim mintMonDexterity As Integer
    Dim mintMonAttack As Integer
    ''' <summary>
    ''' mintMonNumber is the slot whose current HP Timer1_Tick writes into paintCMon;
    ''' mintMonSelected is the slot the player fights, used for names, rewards and removal on death.
    ''' </summary>
    Dim mintMonNumber As Integer
    Dim mintMonSelected As Integer

    ''' <summary>
    ''' Parallel queue with indices 0 to 200 holding the message text, an event code and, for
    ''' monster blows, the strength to turn into damage. Codes 1 to 4 are monster hit, struck,
    ''' doubled and missed, 5 to 8 the same for the player, 9 monster dead, 10 round header and 11
    ''' player dead. mintMaxDisplay is the next free index and mintDisplay the next one to play.
    ''' </summary>
    Dim mastrDisplay(200) As Object
    Dim maintWav(200) As Object
    Dim maintMonDamage(200) As Object

    Dim mintDisplay As Integer = 0
    Dim mintMaxDisplay As Integer = 0
    Dim mblnExit As Boolean = False
    ''' <summary>
    ''' Set by MONSTERDEAD and PLAYERDEAD so that later ticks do not queue a second death entry.
    ''' </summary>
    Dim mblnMonDeadDislayed As Boolean = False
    ''' <summary>
    ''' Whose turn is next, "PLAYER" or "MONSTER"; each turn flips it.
    ''' </summary>
    Dim mstrAttackBy As String

    '/// 3 ways of battle
    'VS. Monster Ambush a Character ::1
    'VS. a Wandering Monster ::2
    'VS. a Monster in the Room (Seige) ::4
    Private Sub frmBattle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Everything below only queues entries. Timer1 ticks on the UI thread, so no entry plays
        ' until Load has returned, and every round is rolled before any damage is applied.
        txtBattle.Text = ""
        pstrBattle = ""

        UPDATEINFO()

        ' Modes 0, 1 and 2 match the ambush, wandering and room cases labelled above.
        Select Case pintBattleMode
            Case 0 'VS. Monster Ambush a Character ::1
                lblTitle.Text = "MONSTER AMBUSH !"
                txtBattle.Text = pstrPlayername & " is ambushed by the monster!" & vbCrLf

                ' Each monster in slots 1 to 8 gets one MONEXP roll, stopping at the first empty
                ' slot, and the player gets no turn. Slot 1 is rolled before any check because the
                ' test sits at the bottom of the loop.
                Dim intCountX As Integer = 1
                Do
                    ASSIGNMONVAR(intCountX)
                    MONEXP()
                    intCountX += 1
                Loop While intCountX <> 9 AndAlso paintMon(paintPlayer(15), paintPlayer(14), intCountX) <> 0
                paintPlayer(9) = mintHP

            Case 1 'VS. a Wandering Monster ::2
                Dim intCountX As Integer
                mintMonNumber = 1
                mintMonSelected = 1
                ' Only slot 1 is fought here, so mintMonNumber and mintMonSelected both point at
                ' it.
                lblTitle.Text = pstrPlayername & " V.S. " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonNumber)) 'GET MONSTER NAME
                txtBattle.Text &= "The battle between " & pstrPlayername & " and " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonNumber)) & vbCrLf
                pstrBattle &= "[ ATTACK " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), 1)) & " ]" & vbCrLf

                ASSIGNMONVAR(mintMonNumber) 'Update Monster Var
                SETPLAYERATTACK()
                ' The side with higher intelligence strikes first, and a tie goes to the monster;
                ' player 12 against monster 12 gives MONSTER.
                If mintIntell > mintMonIntel Then
                    mstrAttackBy = "PLAYER"
                Else
                    mstrAttackBy = "MONSTER"
                End If
                ' Round 1 is written straight to the text box, while later round headers are
                ' queued as code 10 entries so they appear in order between the attacks.
                txtBattle.Text &= "ROUND 1" & vbCrLf
                ' Seven turns alternate between the sides, so the side striking first gets four
                ' turns and the other three.
                For intCountX = 1 To 7
                    If intCountX <> 1 Then
                        mastrDisplay(mintMaxDisplay) = "ROUND " & intCountX & vbCrLf
                        maintWav(mintMaxDisplay) = 10
                        mintMaxDisplay += 1
                        Timer1.Enabled = True
                        ' Playback starts at one entry per second; each tick changes this to 1500.
                        Timer1.Interval = 1000
                    End If
                    Dim intCountA, intCountB As Integer
                    Select Case mstrAttackBy
                        Case "PLAYER"
                            ' Each PLAYEREXP call queues one entry, so the player gets mintAttack
                            ' swings in a turn and the monster gets mintMonAttack.
                            For intCountA = 1 To mintAttack
                                PLAYEREXP()
                            Next intCountA
                            mstrAttackBy = "MONSTER"
                        Case "MONSTER"
                            For intCountB = 1 To mintMonAttack
                                MONEXP()
                            Next intCountB
                            mstrAttackBy = "PLAYER"
                    End Select
                Next intCountX


            Case 2 'VS. a Monster in the Room (Seige) ::4
                Dim intCountX As Integer
                Dim intResponse As Integer
                ' frmInput lists the occupied slots and returns its choice through pstrResponse,
                ' with 0 meaning do not attack. Listing stops at the first empty slot because
                ' MONSTERDEAD keeps the slots packed from 1.
                Dim fnew As New frmInput
                fnew.lblAction.Text = "SELECT A MONSTER TO ATTACK"
                fnew.lblLstdesc.Text = "MONSTER IN THE ROOM"

                fnew.lstItem.Items.Add("0 - Do not Attack (Cancel)")
                For intCountX = 1 To 8
                    If paintMon(paintPlayer(15), paintPlayer(14), intCountX) = 0 Then Exit For
                    fnew.lstItem.Items.Add(intCountX & " - " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), intCountX)))
                Next intCountX
                fnew.ShowDialog()
                intResponse = pstrResponse
                ' Any number outside 0 to 8, or a slot that is now empty, counts as cancel. The
                ' form then returns DialogResult.Cancel from within Load and no rounds are built.
                If intResponse > 8 Or intResponse < 0 Then intResponse = 0 'Cancel

                If intResponse = 0 Or paintMon(paintPlayer(15), paintPlayer(14), intResponse) = 0 Then
                    pstrBattle &= pstrPlayername & " decided not to attack anyone now..." & vbCrLf
                    Me.DialogResult = DialogResult.Cancel
                    Exit Sub
                Else
                    mintMonSelected = intResponse
                End If

                lblTitle.Text = pstrPlayername & " V.S. " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) 'GET MONSTER NAME
                txtBattle.Text &= "The battle between " & pstrPlayername & " and " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & vbCrLf
                pstrBattle &= "[ ATTACK " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " ]" & vbCrLf

                ASSIGNMONVAR(mintMonSelected) 'Update Monster Var
                SETPLAYERATTACK()
                If mintIntell > mintMonIntel Then
                    mstrAttackBy = "PLAYER"
                Else
                    mstrAttackBy = "MONSTER"
                End If
                txtBattle.Text &= "ROUND 1" & vbCrLf
                ' Five turns here instead of seven.
                For intCountX = 1 To 5
                    If intCountX <> 1 Then
                        mastrDisplay(mintMaxDisplay) = "ROUND " & intCountX & vbCrLf
                        maintWav(mintMaxDisplay) = 10
                        mintMaxDisplay += 1
                        Timer1.Enabled = True
                        Timer1.Interval = 1000
                    End If
                    Dim intCountA, intCountB, intCountC As Integer
                    Select Case mstrAttackBy
                        Case "PLAYER"
                            For intCountA = 1 To mintAttack
                                PLAYEREXP()
                            Next intCountA
                            mstrAttackBy = "MONSTER"
                        Case "MONSTER"
                            ' In a room fight, the monsters' turn has every monster from slot 1 up
                            ' to pintMonCount take its mintMonAttack rolls, with each one's stats
                            ' loaded first. The selected monster is reloaded afterwards so the
                            ' player's next turn targets it again. Each queued blow keeps its own
                            ' attacker's strength because DISPLAYMONWORD stores it in
                            ' maintMonDamage.
                            mintMonNumber = 1
                            ASSIGNMONVAR(mintMonNumber)
                            For intCountB = 1 To mintMonAttack
                                MONEXP()
                            Next intCountB
                            mintMonNumber += 1
                            Do
                                ASSIGNMONVAR(mintMonNumber)
                                For intCountC = 1 To mintMonAttack
                                    MONEXP()
                                Next intCountC
                                mintMonNumber += 1
                            Loop Until mintMonNumber > pintMonCount
                            mintMonNumber = mintMonSelected
                            ASSIGNMONVAR(mintMonSelected)
                            mstrAttackBy = "PLAYER"
                    End Select
                Next intCountX
        End Select
    End Sub

    ''' <summary>
    ''' Rolls one monster attack. intAttackLevel is 2 when the monster has more experience than the
    ''' player, 1 when three times its experience beats the player's, and 0 otherwise. Example:
    ''' player 100 against monster 40 gives 120 &gt; 100 but 40 &lt; 100, so level 1, where rolls 1
    ''' to 6 miss, 7 to 11 hit, 12 to 14 strike and 15 doubles.
    ''' </summary>
    Sub MONEXP()
        mblnExit = False
        Dim strResult
        Dim intAttackLevel = 0
        Dim intNumForce As Integer
        If mintMonExp * 3 > mintExp Then intAttackLevel = 1
        If mintMonExp > mintExp Then intAttackLevel = 2
        Dim objRandom As New RandomGenerator()
        objRandom.GenerateValue(1, 16)
        intNumForce = objRandom.randomValue
        Select Case intAttackLevel
            Case 1
                Select Case intNumForce
                    Case 1 To 6 : strResult = "MISS"
                    Case 7 To 11 : strResult = "HIT"
                    Case 12 To 14 : strResult = "STRUCK"
                    Case 15 : strResult = "DOUBLE"
                End Select
            Case 2
                Select Case intNumForce
                    Case 1 To 5 : strResult = "MISS"
                    Case 6 To 10 : strResult = "HIT"
                    Case 11 To 14 : strResult = "STRUCK"
                    Case 15 : strResult = "DOUBLE"
                End Select
            ' At level 0 only roll 14 (struck) and roll 15 (hit) land, and every other roll
            ' misses.
            Case Else
                Select Case intNumForce
                    Case 14 : strResult = "STRUCK"
                    Case 15 : strResult = "HIT"
                    Case Else : strResult = "MISS"
                End Select
        End Select
        DISPLAYMONWORD(strResult)
        UPDATEINFO()
    End Sub

    ''' <summary>
    ''' Rolls one player attack against the monster currently loaded. Each threshold overrides the
    ''' one before, so the highest one passed wins. Example: player 250 against monster 100 passes
    ''' 70, 100 and 200 but not 300, so level 3, where 1 to 4 miss, 5 to 11 hit, 12 to 14 strike and
    ''' 15 doubles.
    ''' </summary>
    Sub PLAYEREXP()
        mblnExit = False
        Dim strResult
        Dim intAttackLevel = 0
        Dim intNumForce As Integer

        If mintExp > 0.7 * mintMonExp Then intAttackLevel = 1
        If mintExp > mintMonExp Then intAttackLevel = 2
        If mintExp > 2 * mintMonExp Then intAttackLevel = 3
        If mintExp > 3 * mintMonExp Then intAttackLevel = 4

        Dim objRandom As New RandomGenerator()
        objRandom.GenerateValue(1, 16)
        intNumForce = objRandom.randomValue
        Select Case intAttackLevel
            Case 1
                Select Case intNumForce
                    Case 1 To 9 : strResult = "MISS"
                    Case 10 To 15 : strResult = "HIT"
                End Select
            Case 2
                Select Case intNumForce
                    Case 1 To 8 : strResult = "MISS"
                    Case 9 To 14 : strResult = "HIT"
                    Case 15 : strResult = "STRUCK"
                End Select
            Case 3
                Select Case intNumForce
                    Case 1 To 4 : strResult = "MISS"
                    Case 5 To 11 : strResult = "HIT"
                    Case 12 To 14 : strResult = "STRUCK"
                    Case 15 : strResult = "DOUBLE"
                End Select
            Case 4
                Select Case intNumForce
                    Case 1 To 3 : strResult = "MISS"
                    Case 4 To 11 : strResult = "HIT"
                    Case 12 To 14 : strResult = "STRUCK"
                    Case 15 : strResult = "DOUBLE"
                End Select
            ' When the player has at most 0.7 of the monster's experience, rolls 1 to 5 hit and
            ' the rest miss; struck and doubled cannot happen.
            Case Else
                Select Case intNumForce
                    Case 1 To 5 : strResult = "HIT"
                    Case Else : strResult = "MISS"
                End Select
        End Select
        DISPLAYPLAYERWORD(strResult)
        UPDATEINFO()
    End Sub
    ''' <summary>
    ''' Queues a monster outcome as codes 1 to 4, with the current monster's name and weapon fixed
    ''' into the text. No damage is applied here; the monster's strength is stored so Timer1_Tick
    ''' can subtract armour when the entry plays. A miss stores no damage because code 4 ignores it.
    ''' </summary>
    Sub DISPLAYMONWORD(ByVal pstrResult)
        Dim objRandom As New RandomGenerator()
        Select Case pstrResult
            Case "HIT"
                mastrDisplay(mintMaxDisplay) = mstrMonName & " attacks with its " & mstrMonWeapon & " and Hit !" & vbCrLf
                maintWav(mintMaxDisplay) = 1
                maintMonDamage(mintMaxDisplay) = mintMonStrength
                mintMaxDisplay += 1
                Timer1.Enabled = True

            Case "STRUCK"
                mastrDisplay(mintMaxDisplay) = mstrMonName & " attacks with its " & mstrMonWeapon & " and STRUCK HOME !" & vbCrLf
                maintWav(mintMaxDisplay) = 2
                maintMonDamage(mintMaxDisplay) = mintMonStrength
                mintMaxDisplay += 1
                Timer1.Enabled = True

            Case "DOUBLE"
                mastrDisplay(mintMaxDisplay) = mstrMonName & " attacks with its " & mstrMonWeapon & " and DOUBLED !" & vbCrLf
                maintWav(mintMaxDisplay) = 3
                maintMonDamage(mintMaxDisplay) = mintMonStrength
                mintMaxDisplay += 1
                Timer1.Enabled = True

            Case "MISS"
                mastrDisplay(mintMaxDisplay) = mstrMonName & " attacks with its " & mstrMonWeapon & " but MISS !" & vbCrLf
                maintWav(mintMaxDisplay) = 4
                mintMaxDisplay += 1
                Timer1.Enabled = True
        End Select

    End Sub
    ''' <summary>
    ''' Queues a player outcome as codes 5 to 8 and picks one of several wordings at random. Damage
    ''' is worked out at play time from the player's strength and weapon, so nothing goes into
    ''' maintMonDamage. Miss messages name the monster in slot mintMonSelected.
    ''' </summary>
    Sub DISPLAYPLAYERWORD(ByVal pstrResult)
        Dim objRandom As New RandomGenerator()
        Select Case pstrResult
            Case "HIT"
                objRandom.GenerateValue(1, 3)
                Select Case objRandom.randomValue
                    Case 1 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & " and Hit !" & vbCrLf
                    Case 2 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & " and strike a Glancing blow !" & vbCrLf
                End Select
                maintWav(mintMaxDisplay) = 5
                mintMaxDisplay += 1
                Timer1.Enabled = True

            Case "STRUCK"
                objRandom.GenerateValue(1, 3)
                Select Case objRandom.randomValue
                    Case 1 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & " and Struck Home !" & vbCrLf
                    Case 2 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & " and struck a Solid blow !" & vbCrLf
                End Select
                maintWav(mintMaxDisplay) = 6
                mintMaxDisplay += 1
                Timer1.Enabled = True

            Case "DOUBLE"
                objRandom.GenerateValue(1, 3)
                Select Case objRandom.randomValue
                    Case 1 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & " and Doubled !" & vbCrLf
                    Case 2 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & " and strike with a crushing blow !" & vbCrLf
                End Select
                maintWav(mintMaxDisplay) = 7
                mintMaxDisplay += 1
                Timer1.Enabled = True

            Case "MISS"
                objRandom.GenerateValue(1, 4)
                Select Case objRandom.randomValue
                    Case 1 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & " but " : mastrDisplay(mintMaxDisplay) += pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " deflected the blow!" & vbCrLf
                    Case 2 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & "..." : mastrDisplay(mintMaxDisplay) += "Alas, " & pstrPlayername & " missed " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & "!!" & vbCrLf
                    Case 3 : mastrDisplay(mintMaxDisplay) = pstrPlayername & " attacks with its " & mstrWeapon & "..." : mastrDisplay(mintMaxDisplay) += "But the " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " managed to dodge the attack!!" & vbCrLf
                End Select
                maintWav(mintMaxDisplay) = 8
                mintMaxDisplay += 1
                Timer1.Enabled = True
        End Select

    End Sub
    ''' <summary>
    ''' Copies the combat fields to the labels. pblnHpReduce turns the HP label yellow on red for
    ''' one refresh and is then cleared, so the next refresh shows green on black unless the flag is
    ''' set again.
    ''' </summary>
    Sub UPDATEINFO()
        lblName.Text = pstrPlayername
        lblCRank.Text = mstrRank
        lblExp.Text = mintExp.ToString("N0")
        lblWeapon.Text = mstrWeapon
        lblArmour.Text = mstrArmour

        lblHpoint.Text = mintHP.ToString("N0")
        lblHpoint.BackColor = Color.Black
        lblHpoint.ForeColor = Color.LightGreen
        If pblnHpReduce Then
            lblHpoint.BackColor = Color.Red
            lblHpoint.ForeColor = Color.Yellow
            pblnHpReduce = False
        End If
        lblMaxHP.Text = mintMaxHP.ToString("N0")
        lblStrength.Text = mintStrength
        lblDexterity.Text = mintDexterity
        lblIntell.Text = mintIntell
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Plays the next queued entry. It appends the text, applies the effect for the entry's code
    ''' and writes the player's HP back to paintPlayer(9), then checks for deaths and for the end of
    ''' the queue.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim vintAttackWound As Integer
        Dim vintStruckWound As Integer
        Dim vintDoubleWound As Integer

        Dim intAddCoins As Integer
        Dim vintAddExp As Integer
        Dim vintReturnVal As Integer

        txtBattle.Text += mastrDisplay(mintDisplay)
        btnNext.Focus()

        Select Case maintWav(mintDisplay)
            Case 1  ' MONSTER HIT
                ' The armour item's value is subtracted from the monster's strength, with at least
                ' 1 damage. Example with strength 12 and armour 5: a hit deals 12 - 5 = 7 and
                ' struck deals 18 - 6 = 12. Doubled gives 24 - 7.5 = 16.5, which the Integer
                ' assignment rounds to even as 16.
                vintAttackWound = maintMonDamage(mintDisplay) - paintItem(paintPlayer(4))
                If vintAttackWound <= 0 Then vintAttackWound = 1
                mintHP -= vintAttackWound
                pblnHpReduce = True
                SOUND.WAV("Battle-Hit1", 1)

            Case 2  ' MONSTER STRUCK
                vintStruckWound = (1.5 * maintMonDamage(mintDisplay)) - (1.2 * paintItem(paintPlayer(4)))
                If vintStruckWound <= 0 Then vintStruckWound = 1
                mintHP -= vintStruckWound
                pblnHpReduce = True
                SOUND.WAV("Battle-MonStruck", 1)


            Case 3  ' MONSTER DOUBLE
                vintDoubleWound = (2 * maintMonDamage(mintDisplay)) - (1.5 * paintItem(paintPlayer(4)))
                If vintDoubleWound <= 0 Then vintDoubleWound = 1
                mintHP -= vintDoubleWound
                pblnHpReduce = True
                SOUND.WAV("Battle-MonStruck", 1)


            Case 4  ' MONSTER MISS
                SOUND.WAV("Battle-Miss2", 1)

            Case 5  ' PLAYER HIT THE MONSTER
                ' Player damage is strength plus the weapon item's value, multiplied by 1 for a
                ' hit, 1.5 for struck and 2 for doubled. The monster's new HP is stored in
                ' paintCMon for slot mintMonNumber.
                mintMonHP -= (mintStrength + paintItem(paintPlayer(3)))
                mintMonwound += (mintStrength + paintItem(paintPlayer(3)))
                paintCMon(mintMonNumber) = mintMonHP
                ' Weapon index 0 plays the punch sound.
                Select Case paintPlayer(3)
                    Case 0
                        SOUND.WAV("punch", 1)
                    Case Else
                        SOUND.WAV("Battle-Hit1", 1)
                End Select

            Case 6  ' PLAYER STRUCK THE MONSTER
                mintMonHP -= (1.5 * (mintStrength + paintItem(paintPlayer(3))))
                mintMonwound += (1.5 * (mintStrength + paintItem(paintPlayer(3))))
                paintCMon(mintMonNumber) = mintMonHP
                Select Case paintPlayer(3)
                    Case 0
                        SOUND.WAV("punch", 1)
                    Case Else
                        SOUND.WAV("Battle-Struck1", 1)
                End Select
            Case 7  ' PLAYER DOUBLED THE MONSTER
                mintMonHP -= (2 * (mintStrength + paintItem(paintPlayer(3))))
                mintMonwound += (2 * (mintStrength + paintItem(paintPlayer(3))))
                paintCMon(mintMonNumber) = mintMonHP
                Select Case paintPlayer(3)
                    Case 0
                        SOUND.WAV("punch", 1)
                    Case Else
                        SOUND.WAV("Battle-Double1", 1)
                End Select

            Case 8  ' PLAYER MISS
                SOUND.WAV("Battle-Miss1", 1)

            Case 9  ' MONSTER DEAD
                ' The death tune depends on whether this kind of monster was beaten before and, if
                ' not, on its number range. pablnMonEncounter is set only here, after the victory
                ' text was built, so the reward block can still detect a first victory.
                If pablnMonEncounter(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) Then
                    SOUND.MIDI("MonDead0", 1)
                Else
                    Select Case paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)
                        Case 1 To 55 : SOUND.MIDI("MonDead1", 1)
                        Case 56 To 109 : SOUND.MIDI("MonDead2", 1)
                        Case Else : SOUND.MIDI("MonDead3", 1)
                    End Select

                End If
                pablnMonEncounter(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) = True
                MONSTERDEAD()
            Case 10  ' ROUND
            Case 11  ' PLAYER DEAD
                PLAYERDEAD()
            Case Else
        End Select
        ' Moves the caret to the end so the newest line is in view.
        txtBattle.SelectionStart = txtBattle.Text.Length
        txtBattle.SelectionLength = 0
        txtBattle.ScrollToCaret()


        paintPlayer(9) = mintHP
        mintDisplay += 1

        UPDATEINFO()

        ' On player death, unless a death was already shown, the rest of the queue is dropped by
        ' resetting both indices. A single code 11 entry is then queued, and it calls PLAYERDEAD
        ' when it plays.
        If paintPlayer(9) <= 0 Then
            If mblnMonDeadDislayed Then
                Exit Sub 'Monster is slained
            End If
            mintDisplay = 0
            mintMaxDisplay = 0
            mastrDisplay(mintMaxDisplay) = pstrPlayername & " is defeated in the battle!!" & vbCrLf
            mastrDisplay(mintMaxDisplay) += mstrMonName & " killed " & pstrPlayername & " with his " & mstrMonWeapon & vbCrLf
            maintWav(mintMaxDisplay) = 11
            Timer1.Enabled = True
            mintMaxDisplay += 1
        End If
        ' Monster death resets the queue the same way and builds one code 9 victory entry, with
        ' all rewards applied at once here. Playing that entry later only plays music and calls
        ' MONSTERDEAD.
        If mintMonHP <= 0 Then
            If mblnMonDeadDislayed Then
                Exit Sub 'Monster is slained
            End If
            mintDisplay = 0
            mintMaxDisplay = 0
            mastrDisplay(mintMaxDisplay) = "The " & mstrMonName & " is slained! " & vbCrLf
            pstrBattle &= "The " & mstrMonName & " is slained. " & vbCrLf

            ' Coins are the monster's base coin value plus a random amount scaled to a tenth of
            ' its full HP from paintMonHP. From here on, mintMonHP is reused to hold that full HP.
            intAddCoins = paintMonCoin(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))
            Dim objRandom As New RandomGenerator
            mintMonHP = paintMonHP(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected))
            objRandom.GenerateValue(1, (mintMonHP / 10))
            vintReturnVal = objRandom.randomValue

            intAddCoins += vintReturnVal
            mastrDisplay(mintMaxDisplay) += pstrPlayername & " found " & intAddCoins.ToString("N0") & " Gold Coins from the " & mstrMonName & "'s body!" & vbCrLf
            pstrBattle &= pstrPlayername & " found " & intAddCoins.ToString("N0") & " Gold Coins from the " & mstrMonName & "'s body." & vbCrLf
            paintPlayer(5) += intAddCoins
            pblnCoinsIncrease = True

            ' For monsters 1 to 54, experience is exp/10 + fullHP/4 + 10 × attacks + a random
            ' value between strength and fullHP/5 + 1; other monsters use exp/15 and no attack
            ' bonus. Example: exp 200, HP 80, 2 attacks and a random 20 give 20 + 20 + 20 + 20 =
            ' 80.
            Select Case paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)
                Case 1 To 54
                    objRandom.GenerateValue(mintMonStrength, (mintMonHP / 5) + 1)
                    vintReturnVal = objRandom.randomValue
                    vintAddExp = (mintMonExp / 10) + (mintMonHP / 4) + (10 * mintMonAttack) + vintReturnVal
                Case Else
                    objRandom.GenerateValue(mintMonStrength, (mintMonHP / 5) + 1)
                    vintReturnVal = objRandom.randomValue
                    vintAddExp = (mintMonExp / 15) + (mintMonHP / 4) + vintReturnVal
            End Select
            ' Monster 47 adds a 3000 bonus and sets paintSpecial(17).
            If paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected) = 47 Then
                vintAddExp += 3000
                paintSpecial(17) = 1
            End If
            mastrDisplay(mintMaxDisplay) += pstrPlayername & " Experience increased by " & vintAddExp.ToString("N0") & vbCrLf
            pstrBattle &= pstrPlayername & " Experience increased by " & vintAddExp.ToString("N0") & vbCrLf
            If Not pablnMonEncounter(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) Then
                objRandom.GenerateValue(1, 3)
                vintReturnVal = objRandom.randomValue
                Select Case vintReturnVal
                    Case 1 : mastrDisplay(mintMaxDisplay) += pstrPlayername & "'s first victory over " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " is indeed very sweet!!" & vbCrLf
                    Case 2 : mastrDisplay(mintMaxDisplay) += "Fear no more " & pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected)) & " with your first victory over it!!" & vbCrLf
                End Select
            End If
            ' paintPlayer(2) gets the experience and paintPlayer(6) is incremented. The Increase
            ' flags are left set, and pblnKillIncrease also stops the damage summary below from
            ' being written.
            paintPlayer(2) += vintAddExp
            paintPlayer(6) += 1
            pblnExpIncrease = True
            pblnScoreIncrease = True
            pblnKillIncrease = True
            maintWav(mintMaxDisplay) = 9
            Timer1.Enabled = True
            mintMaxDisplay += 1 'For showing the Vic text form
        End If

        ' The queue is empty and both sides are alive, so the rounds ran out. The indices reset,
        ' playback stops, Exit is enabled and the damage dealt is added to pstrBattle unless a
        ' kill was recorded.
        If mintMaxDisplay = mintDisplay Then
            If mintMonHP > 0 AndAlso mintHP > 0 Then
                mintDisplay = 0
                mintMaxDisplay = 0
                Timer1.Enabled = False
                btnExit.Enabled = True
                btnNext.Enabled = False
                paintPlayer(9) = mintHP
                ' A nonzero wound total counts as True.
                If mintMonwound Then
                    If Not pblnKillIncrease Then
                        pstrBattle &= pstrPlayername & " inflicted damage on " & mstrMonName & " by " & mintMonwound.ToString("N0") & " hit-points." & vbCrLf
                    End If
                End If
                If mintMonwound = 0 Then
                    If Not pblnKillIncrease Then
                        pstrBattle &= pstrPlayername & " inflicted no damage on " & mstrMonName & " at all!" & vbCrLf
                    End If
                End If
            End If
        End If

        ' This comes after UPDATEINFO, so setting the flag here colours the HP label at the next
        ' refresh whenever HP is below its starting value.
        If paintPlayer(9) < mintHPOriginal Then pblnHpReduce = True
        ' Every later entry waits 1.5 seconds. btnNext and the N or Enter key drop the interval to
        ' 1 so the next entry plays at once, and this line sets it back.
        If Timer1.Enabled = True Then
            Timer1.Interval = 1500
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If Timer1.Enabled Then
            Timer1.Interval = 1
        End If
    End Sub

    ''' <summary>
    ''' Loads the monster in one slot (1 to 8) of paintMon at the location given by paintPlayer(15)
    ''' and paintPlayer(14). Name, weapon and stats come from per-kind tables indexed by the
    ''' monster's number. mintMonHP ends up holding that slot's current HP from paintCMon, which
    ''' Timer1_Tick keeps updated.
    ''' </summary>
    Sub ASSIGNMONVAR(ByVal vintMonCount)
        mstrMonName = pastrMonster(paintMon(paintPlayer(15), paintPlayer(14), vintMonCount)) 'GET MONSTER NAME
        mstrMonWeapon = pastrMonWeapon(paintMon(paintPlayer(15), paintPlayer(14), vintMonCount)) 'GET MONSTER WEAPON
        mintMonHP = paintMonExp(paintMon(paintPlayer(15), paintPlayer(14), vintMonCount))
        mintMonHP = paintCMon(vintMonCount)
        mintMonStrength = paintMonStrg(paintMon(paintPlayer(15), paintPlayer(14), vintMonCount))
        mintMonIntel = paintMonIntel(paintMon(paintPlayer(15), paintPlayer(14), vintMonCount))
        mintMonDexterity = paintMonDex(paintMon(paintPlayer(15), paintPlayer(14), vintMonCount))
        mintMonAttack = paintMonAttack(paintMon(paintPlayer(15), paintPlayer(14), vintMonCount))
        mintMonExp = paintMonExp(paintMon(paintPlayer(15), paintPlayer(14), vintMonCount))

    End Sub

    ''' <summary>
    ''' Ends the battle after a kill. It stops playback, enables Exit, increments paintSpecial(10)
    ''' and removes the selected monster from the room. Later slots shift down by one in both
    ''' paintMon and paintCMon so occupied slots stay packed from 1; for example, slots A, B, C with
    ''' B killed become A, C, empty.
    ''' </summary>
    Sub MONSTERDEAD()
        Dim intMonElim As Integer

        paintSpecial(10) += 1
        Timer1.Enabled = False
        btnNext.Enabled = False
        btnExit.Enabled = True

        mblnMonDeadDislayed = True

        paintMon(paintPlayer(15), paintPlayer(14), mintMonSelected) = 0
        paintCMon(mintMonSelected) = 0

        For intMonElim = mintMonSelected To 7
            paintMon(paintPlayer(15), paintPlayer(14), intMonElim) = paintMon(paintPlayer(15), paintPlayer(14), intMonElim + 1)
            paintCMon(intMonElim) = paintCMon(intMonElim + 1)
        Next intMonElim

        paintMon(paintPlayer(15), paintPlayer(14), 8) = 0
        paintCMon(8) = 0
    End Sub

    ''' <summary>
    ''' Stops playback and enables Exit; setting mblnMonDeadDislayed keeps later ticks from queueing
    ''' another death.
    ''' </summary>
    Sub PLAYERDEAD()
        Timer1.Enabled = False
        btnNext.Enabled = False
        btnExit.Enabled = True
        mblnMonDeadDislayed = True
    End Sub

    ''' <summary>
    ''' Sets the swings per turn from a score of half HP + intelligence + half strength + 1.3 ×
    ''' dexterity, rounded to Integer. Each band gives one more swing, and the top count in a band
    ''' needs a weapon index at least that high. Example: HP 40, intelligence 10, strength 10 and
    ''' dexterity 20 give 20 + 10 + 5 + 26 = 61, which falls in 60 to 100, so 2 swings with weapon
    ''' index 2 or more and 1 otherwise.
    ''' </summary>
    Sub SETPLAYERATTACK()
        Dim intCal As Integer = (0.5 * mintHP) + mintIntell + (0.5 * mintStrength) + (1.3 * mintDexterity)
        Select Case intCal
            Case 60 To 100
                If paintPlayer(3) >= 2 And paintPlayer(3) <> 0 Then
                    mintAttack = 2
                Else : mintAttack = 1
                End If
            Case 101 To 200
                If paintPlayer(3) >= 3 And paintPlayer(3) <> 0 Then
                    mintAttack = 3
                Else : mintAttack = 2
                End If
            Case 201 To 300
                If paintPlayer(3) >= 4 And paintPlayer(3) <> 0 Then
                    mintAttack = 4
                Else : mintAttack = 3
                End If
            Case 301 To 400
                If paintPlayer(3) >= 5 And paintPlayer(3) <> 0 Then
                    mintAttack = 5
                Else : mintAttack = 4
                End If
            Case Is > 400
                If paintPlayer(3) >= 6 And paintPlayer(3) <> 0 Then
                    mintAttack = 6
                Else : mintAttack = 5
                End If
            ' Scores under 60 get one swing.
            Case Else : mintAttack = 1
        End Select
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts while the log has focus: N or Enter plays the next entry at once, and E
    ''' or Escape closes the form only when Exit is enabled.
    ''' </summary>
    Private Sub txtBattle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBattle.KeyUp
        If e.KeyCode = Keys.N Or e.KeyCode = Keys.Enter Then
            If Timer1.Enabled Then
                Timer1.Interval = 1
            End If
        End If
        If e.KeyCode = Keys.E Or e.KeyCode = Keys.Escape Then
            If btnExit.Enabled Then
                Me.Close()
            End If
        End If
    End Sub
End Class
