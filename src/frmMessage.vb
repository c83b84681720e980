''' <summary>
''' Shows a message dialog whose title, text and sound code come from the shared values pstrMtitle,
''' pstrDisplay and pintSound, which must be set before the form loads. Its button closes it.
''' pintSound is reset to 0 after use, so a later dialog stays silent unless the caller sets the
''' code again.
''' </summary>
Public Class frmMessage
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = pstrMtitle
        lblMessage.Text = pstrDisplay
        ' The form is shown before the sound starts, so the message is on screen while it plays.
        Me.Show()

        ' A code of 0, or any code outside 1–12, plays nothing. Codes 11 and 12 pass 1 as the
        ' second argument and all others pass 0.
        Select Case pintSound
            Case 0
            Case 1 : SOUND.WAV("Drop2", 0)
            Case 2 : SOUND.WAV("Lever", 0)
            Case 3 : SOUND.WAV("Electrocute", 0)
            Case 4 : SOUND.WAV("Dying", 0)
            Case 5 : SOUND.WAV("Breakwhack", 0)
            Case 6 : SOUND.WAV("Found", 0)
            Case 7 : SOUND.WAV("BreakGlass", 0)
            Case 8 : SOUND.WAV("Mouse", 0)
            Case 9 : SOUND.WAV("Face", 0)
            Case 10 : SOUND.WAV("Fire1", 0)
            Case 11 : SOUND.WAV("Quote1", 1)
            Case 12 : SOUND.WAV("Quote2", 1)
        End Select


        pintSound = 0
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hovering turns the button text blue, and MouseLeave restores it to yellow.
    ''' </summary>
    Private Sub Button1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseHover
        Button1.ForeColor = Color.Blue
    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave
        Button1.ForeColor = Color.Yellow
    End Sub
End Class
