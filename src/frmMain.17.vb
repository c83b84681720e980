' Turns one command string typed by the player into a game action, then either clears the input
' box or leaves it selected for correction. Movement words and their synonyms call a direction
' routine. Single letters call an action, and when the box holds only that letter it is first
' rewritten to the full verb. Number keys answer an on-screen option only while btnOpt1 is
' visible. FLY and OK only print a fixed reply to txtEvent.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' blnExecuted stays False unless a branch actually ran, so unknown text and number keys with
    ''' no options visible fall through to the select-and-focus path at the end.
    ''' </summary>
    Public Sub PROCESSCOMMAND(ByVal vstrCmd As String)
        Dim blnExecuted As Boolean = False

        Select Case vstrCmd

            ' Each movement case accepts several phrasings, for example "N" or "WALK NORTH", and
            ' calls its direction routine unconditionally.
            Case "N", "NORTH", "GO NORTH", "WALK NORTH", "MOVE NORTH" : NORTH() : blnExecuted = True
            Case "S", "SOUTH", "GO SOUTH", "WALK SOUTH", "MOVE SOUTH" : SOUTH() : blnExecuted = True
            Case "E", "EAST", "GO EAST", "WALK EAST", "MOVE EAST" : EAST() : blnExecuted = True
            Case "W", "WEST", "GO WEST", "WALK WEST", "MOVE WEST" : WEST() : blnExecuted = True
            Case "NW", "NORTHWEST", "GO NORTHWEST", "WALK NORTHWEST", "MOVE NORTHWEST" : NORTHWEST() : blnExecuted = True
            Case "NE", "NORTHEAST", "GO NORTHEAST", "WALK NORTHEAST", "MOVE NORTHEAST" : NORTHEAST() : blnExecuted = True
            Case "SW", "SOUTHWEST", "GO SOUTHWEST", "WALK SOUTHWEST", "MOVE SOUTHWEST" : SOUTHWEST() : blnExecuted = True
            Case "SE", "SOUTHEAST", "GO SOUTHEAST", "WALK SOUTHEAST", "MOVE SOUTHEAST" : SOUTHEAST() : blnExecuted = True

            Case "UP", "GO UP", "CLIMB UP", "CRAWL UP", "MOVE UP" : UP() : blnExecuted = True
            Case "DOWN", "GO DOWN", "CLIMB DOWN", "CRAWL DOWN", "MOVE DOWN" : DOWN() : blnExecuted = True

            Case "IN", "ENTER", "GO IN", "CLIMB IN", "CRAWL IN", "MOVE IN", "WALK IN" : GOIN() : blnExecuted = True
            Case "OUT", "EXIT", "GO OUT", "CLIMB OUT", "CRAWL OUT", "MOVE OUT", "WALK OUT" : GOOUT() : blnExecuted = True

            ' The rewrite only happens when the box holds exactly one character, so "A" shows as
            ' "ATTACK" while ATTACK runs. It is cleared afterwards because blnExecuted is set.
            Case "A"
                If txtKeypress.TextLength = 1 Then
                    txtKeypress.Text = "ATTACK"
                End If
                ATTACK()
                blnExecuted = True
            Case "U"
                If txtKeypress.TextLength = 1 Then
                    txtKeypress.Text = "USE"
                End If
                USEITEM()
                blnExecuted = True
            Case "P"
                If txtKeypress.TextLength = 1 Then
                    txtKeypress.Text = "PICK UP"
                End If
                PICKITEM()
                blnExecuted = True
            Case "B"
                If txtKeypress.TextLength = 1 Then
                    txtKeypress.Text = "BREAK"
                End If
                BREAKITEM()
                blnExecuted = True
            Case "O"
                If txtKeypress.TextLength = 1 Then
                    txtKeypress.Text = "OPEN"
                End If
                OPENOBJ()
                blnExecuted = True
            Case "C"
                If txtKeypress.TextLength = 1 Then
                    txtKeypress.Text = "CLOSE"
                End If
                CLOSEOBJ()
                blnExecuted = True
            Case "D"
                If txtKeypress.TextLength = 1 Then
                    txtKeypress.Text = "DROP"
                End If
                DROPITEM()
                blnExecuted = True
            ' Typing "REST" in full skips the rewrite because its length is 4, and reaches the
            ' same REST call as "R".
            Case "R", "REST"
                If txtKeypress.TextLength = 1 Then
                    txtKeypress.Text = "REST"
                End If
                REST()
                blnExecuted = True

            ' Every number case checks btnOpt1, not a button of its own, so "3" is accepted
            ' whenever the first option button is visible.
            Case "1"
                If btnOpt1.Visible Then
                    Call OPTIONRESPONSE(1)
                    blnExecuted = True
                End If

            Case "2"
                If btnOpt1.Visible Then
                    Call OPTIONRESPONSE(2)
                    blnExecuted = True
                End If

            Case "3"
                If btnOpt1.Visible Then
                    Call OPTIONRESPONSE(3)
                    blnExecuted = True
                End If

            Case "4"
                If btnOpt1.Visible Then
                    Call OPTIONRESPONSE(4)
                    blnExecuted = True
                End If

            ' GETRESPONSE(6) runs before EXAMINE for both "X" and "EXM".
            Case "X", "EXM"
                GETRESPONSE(6) : EXAMINE() : blnExecuted = True

            ' The command is echoed in brackets before the reply so the event log shows what was
            ' typed, and SCROLLTXTEVENT follows the appended text.
            Case "FLY"
                txtEvent.Text &= "[" & vstrCmd & "]" & vbCrLf
                txtEvent.Text &= "You could not fly." & vbCrLf
                SCROLLTXTEVENT()
                blnExecuted = True

            Case "OK"
                txtEvent.Text &= "[" & vstrCmd & "]" & vbCrLf
                txtEvent.Text &= "You seems to be quite comfortable with the current state?" & vbCrLf
                SCROLLTXTEVENT()
                blnExecuted = True

        End Select

        ' A handled command empties the box. Anything else is fully selected and focused, so the
        ' next keystrokes replace it.
        If blnExecuted = True Then
            txtKeypress.Text = ""
        Else
            txtKeypress.SelectionStart = 0
            txtKeypress.SelectionLength = txtKeypress.TextLength
            txtKeypress.Focus()
        End If
    End Sub
End Class
