''' <summary>
''' Draws whole numbers for the game's rolls. GenerateValue(min, max) leaves a value from min to
''' max - 1 in randomValue, as Random.Next does. All instances share one Random, so instances made
''' in quick succession do not repeat each other's draws.
''' </summary>
Public Class RandomGenerator
    Private Shared mobjRandom As New Random
    Public randomValue As Integer

    Public Sub GenerateValue(ByVal vintMin As Integer, ByVal vintMax As Integer)
        SyncLock mobjRandom
            randomValue = mobjRandom.Next(vintMin, vintMax)
        End SyncLock
    End Sub
End Class
