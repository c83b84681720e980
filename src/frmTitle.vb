Imports System.IO

''' <summary>
''' The title screen. New Game and Load Game leave 1 or 2 in pintTitleSelect and close it; High
''' Scores shows the hall of fame that UPDATEHSFILE writes to HOF.DAT; Exit, or the close box,
''' ends the program.
''' </summary>
Public Class frmTitle
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As New System.Windows.Forms.Label
    Friend WithEvents lblRegister As New System.Windows.Forms.Label
    Friend WithEvents lblHOF As New System.Windows.Forms.Label
    Friend WithEvents btnNewGame As New System.Windows.Forms.Button
    Friend WithEvents btnLoadGame As New System.Windows.Forms.Button
    Friend WithEvents btnHighScores As New System.Windows.Forms.Button
    Friend WithEvents btnLicense As New System.Windows.Forms.Button
    Friend WithEvents btnExit As New System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold)
        ' The caption and the big heading both come from the pstrTitle constant.
        Me.Text = pstrTitle
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.BackColor = Color.Black
        Me.ForeColor = Color.Yellow
        lblTitle.SetBounds(16, 16, 608, 56)
        lblTitle.Font = New System.Drawing.Font("Comic Sans MS", 24.0!, System.Drawing.FontStyle.Bold)
        lblTitle.TextAlign = ContentAlignment.MiddleCenter
        lblTitle.Text = pstrTitle
        lblHOF.SetBounds(16, 84, 440, 240)
        lblHOF.Font = New System.Drawing.Font("Courier New", 9.0!)
        lblHOF.ForeColor = Color.White
        lblRegister.SetBounds(16, 340, 440, 60)
        ' n starts at 0, so the five buttons stack at y = 100, 156, 212, 268 and 324 in the order
        ' of the array.
        Dim objButton As Button, n As Integer
        For Each objButton In New Button() {btnNewGame, btnLoadGame, btnHighScores, btnLicense, btnExit}
            objButton.SetBounds(480, 100 + n * 56, 144, 40)
            objButton.BackColor = Color.Gray
            n += 1
        Next
        btnNewGame.Text = "New Game"
        btnLoadGame.Text = "Load Game"
        btnHighScores.Text = "High Scores"
        btnLicense.Text = "Terms"
        btnExit.Text = "Exit"
        Me.Controls.AddRange(New Control() {lblTitle, lblHOF, lblRegister, btnNewGame, btnLoadGame, btnHighScores, btnLicense, btnExit})
        ' The selection starts at 0, so FormClosed ends the program unless New Game or Load Game
        ' has set 1 or 2.
        pintTitleSelect = 0
    End Sub

    Private Sub frmTitle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tables are filled before any button can be pressed, so High Scores can show them
        ' straight away.
        LOADHOF()
    End Sub

    ''' <summary>
    ''' Reads HOF.DAT back into pastrHOF, pastrHOFRank and paintHOF to paintHOF4, in the 27-line
    ''' layout of UPDATEHSFILE. Without the file the table is empty.
    ''' </summary>
    Public Sub LOADHOF()
        Dim n, ints As Integer
        Dim strLine As String
        ' Places 1 to 6 are all cleared first, so a missing or unread file leaves every place
        ' blank and zero.
        For n = 1 To 6
            pastrHOF(n) = "" : pastrHOFRank(n) = ""
            paintHOF(n) = 0 : paintHOF2(n) = 0 : paintHOF3(n) = 0 : paintHOF4(n) = 0
        Next
        If Not File.Exists("HOF.DAT") Then Exit Sub

        ' HOF.DAT is handed to crypt with "decrypt", and the result written to strLoad in the
        ' working directory is then read as plain lines.
        Dim strLoad As String = "tmplnr12"
        Dim x As New crypt("decrypt")
        x.filetoopen = "HOF.DAT"
        x.filetosave = strLoad
        x.password = "Y7956895"
        x.cryptIt()
        Dim objReader As StreamReader = File.OpenText(strLoad)
        ' The first five lines hold "name,rank". Splitting at the last comma keeps any commas
        ' inside the name, so "P1,Novice" gives "P1" and "Novice".
        For n = 1 To 5
            strLine = objReader.ReadLine
            ints = strLine.LastIndexOf(",")
            pastrHOF(n) = strLine.Substring(0, ints)
            pastrHOFRank(n) = strLine.Substring(ints + 1)
        Next
        ' Twenty numeric lines follow, five for each array in the order HOF, HOF2, HOF3, HOF4.
        ' CLng converts each one.
        For n = 1 To 5 : paintHOF(n) = CLng(objReader.ReadLine) : Next
        For n = 1 To 5 : paintHOF2(n) = CLng(objReader.ReadLine) : Next
        For n = 1 To 5 : paintHOF3(n) = CLng(objReader.ReadLine) : Next
        For n = 1 To 5 : paintHOF4(n) = CLng(objReader.ReadLine) : Next
        ' The reader is closed before File.Delete, because the open reader still holds the
        ' temporary file.
        objReader.Close()
        File.Delete(strLoad)
    End Sub

    Private Sub btnNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click
        pintTitleSelect = 1
        Me.Close()
    End Sub

    Private Sub btnLoadGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadGame.Click
        pintTitleSelect = 2
        Me.Close()
    End Sub

    Private Sub btnHighScores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHighScores.Click
        ' The value 3 closes nothing; if the form is closed afterwards, FormClosed treats 3 like 0
        ' and ends the program.
        pintTitleSelect = 3
        Dim n As Integer
        ' A negative width pads on the right (left-aligned) and a positive width pads on the left
        ' (right-aligned). In the Courier New label this gives fixed columns: place 3, name 16,
        ' rank 20, score 8, percent 5.
        lblHOF.Text = "HALL OF FAME" & vbCrLf & vbCrLf & String.Format("{0,-3}{1,-16}{2,-20}{3,8}{4,5}", "", "Name", "Rank", "Score", "%") & vbCrLf
        For n = 1 To 5
            ' Only the score and percent are shown; paintHOF3 and paintHOF4 are loaded but not
            ' displayed here.
            lblHOF.Text &= String.Format("{0,-3}{1,-16}{2,-20}{3,8}{4,5}", n & ".", pastrHOF(n), pastrHOFRank(n), paintHOF(n), paintHOF2(n)) & vbCrLf
        Next
    End Sub

    Private Sub btnLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicense.Click
        Dim frm As New frmLicense
        ' The terms window is modal, so the title screen waits until it closes.
        frm.ShowDialog()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        pintTitleSelect = 4
        Me.Close()
    End Sub

    Private Sub frmTitle_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' End stops the whole program for every choice other than 1 or 2: the close box (0), High
        ' Scores followed by closing (3), and Exit (4).
        If pintTitleSelect <> 1 And pintTitleSelect <> 2 Then End
    End Sub
End Class
