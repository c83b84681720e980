''' <summary>
''' The game's globals: the player, the rooms of every level (1 to 7, rooms 1 to 100), the
''' monster, direction, item, description and option tables, the hall of fame and the flags that
''' the forms pass to each other.
''' </summary>
Public Module modGlobals

    Public Const pstrTitle As String = "Bermuda Triangle"
    Public Const pstrVersion As String = "Version 1.0"
    ' Discoveries (paintPlayer(16)) and magnetic stones (paintPlayer(7)) that make 100%.
    Public Const pintCompletion As Integer = 60
    ' Room number steps on the 9-wide grid: east and west step by 1.
    Public Const pintNorthval As Integer = 9
    Public Const pintSouthval As Integer = 9
    Public Const pintNWval As Integer = 10
    Public Const pintSEval As Integer = 10
    Public Const pintNEval As Integer = 8
    Public Const pintSWval As Integer = 8

    Public SOUND As New Playsound

    '1 rank, 2 exp, 3 weapon, 4 armour, 5 coins, 6 kills, 7 stones, 8 score, 9 HP, 10 max HP,
    '11 strength, 12 dexterity, 13 intelligence, 14 room, 15 level, 16 discoveries, 20-34 inventory
    Public paintPlayer(34) As Long
    Public paintCMon(8) As Integer
    Public paintSpecial(50) As Integer
    Public paintRank(10) As Long
    Public pastrRank(10) As String

    'Rooms per level
    Public paintRoomDesc(7, 100) As Integer
    Public paintRoomDesc2(7, 100) As Integer
    Public paintNorth(7, 100) As Integer
    Public paintSouth(7, 100) As Integer
    Public paintEast(7, 100) As Integer
    Public paintWest(7, 100) As Integer
    Public paintNW(7, 100) As Integer
    Public paintNE(7, 100) As Integer
    Public paintSW(7, 100) As Integer
    Public paintSE(7, 100) As Integer
    Public paintUP(7, 100) As Integer
    Public paintDOWN(7, 100) As Integer
    Public paintIN(7, 100) As Integer
    Public paintOUT(7, 100) As Integer
    Public paintMon(7, 100, 8) As Integer
    Public paintRoomItem(7, 100, 30) As Integer
    Public paintRoomExam(7, 100, 5) As Integer
    Public paintRoomOption(7, 100, 4) As Integer
    Public pastrRoomWander(7, 100) As String

    'Monsters (01MONSTER)
    Public pastrMonster(330) As String
    Public pastrMonWeapon(330) As String
    Public pastrMonExam(330) As String
    Public pastrMonState(330) As String
    Public paintMonExp(330) As Integer
    Public paintMonHP(330) As Integer
    Public paintMonStrg(330) As Integer
    Public paintMonIntel(330) As Integer
    Public paintMonDex(330) As Integer
    Public paintMonAttack(330) As Integer
    Public paintMonCoin(330) As Integer
    Public pablnMonEncounter(330) As Boolean

    'Exits (02DIRECTION)
    Public pastrDirection(300) As String
    Public pastrDirectExam(300) As String
    Public paintDirectOpen(300) As Integer
    Public paintDirectClose(300) As Integer
    Public paintDirectBreak(300) As Integer

    'Items and fixtures (03ITEMS)
    Public pastrItem(600) As String
    Public pastrItemExam(600) As String
    Public paintItem(600) As Integer
    Public paintItemCoin(600) As Integer
    Public paintItemOpen(600) As Integer
    Public paintItemClose(600) As Integer
    Public paintItemBreak(600) As Integer

    'Texts of the current level (RMDESCLn, OPTIONLn)
    Public pastrRoomDesc(1000) As String
    Public pastrOption(1000) As String

    'Pickers of open, close, break and examine
    Public paintTempItem(100) As Integer
    Public paintTempItemtype(100) As Integer
    Public paintTempItempos(100) As Integer
    Public pastrTempItem(100) As String
    Public paintExmitem(100) As Integer
    Public paintExmtype(100) As Integer
    Public paintExmitempos(100) As Integer
    Public pastrExmitem(100) As String

    'Hall of fame, places 1 to 5 (6 stays empty for the shift in SETHIGHSCORE)
    Public pastrHOF(6) As String
    Public pastrHOFRank(6) As String
    Public paintHOF(6) As Long
    Public paintHOF2(6) As Long
    Public paintHOF3(6) As Long
    Public paintHOF4(6) As Long

    Public pintMove As Integer
    Public pintResponse As Integer
    Public pintSound As Integer
    Public pintBattleMode As Integer
    Public pintMonCount As Integer
    Public pintTitleSelect As Integer

    Public pstrPlayername As String = ""
    Public pstrResponse As String = ""
    Public pstrDisplay As String = ""
    Public pstrMtitle As String = ""
    Public pstrGameover As String = ""
    Public pstrBattle As String = ""
    Public pstrFilename As String = ""
    Public pstrRegister As String = ""
    Public pstrLicense As String = ""
    Public pstrItemhighlight As String = ""
    Public pstrMonhighlight As String = ""
    Public pstrDirectionhighlight As String = ""

    Public pblnExit As Boolean
    Public pblnGameover As Boolean
    Public pblnValid As Boolean
    Public pblnItem As Boolean
    Public pblnOption As Boolean
    Public pblnUpdate As Boolean
    Public pblnWeapon As Boolean
    Public pblnArmour As Boolean
    Public pblnHpIncrease As Boolean
    Public pblnHpReduce As Boolean
    Public pblnMhpIncrease As Boolean
    Public pblnMhpReduce As Boolean
    Public pblnExpIncrease As Boolean
    Public pblnCoinsIncrease As Boolean
    Public pblnKillIncrease As Boolean
    Public pblnScoreIncrease As Boolean
    Public pblnScoreReduce As Boolean
    Public pblnStrgIncrease As Boolean
    Public pblnStrgReduce As Boolean
    Public pblnDexIncrease As Boolean
    Public pblnIntelIncrease As Boolean
    Public pblnIntelDecrease As Boolean
    Public pblnMringIncrease As Boolean

End Module
