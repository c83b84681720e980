''' <summary>
''' Shown by UPDATEDISPLAY once the experience reaches the next rank: it moves paintPlayer(1)
''' one rank up (the ranks fall from 10 to 1) and announces the new rank.
''' </summary>
Public Class frmRankUp
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMessage As New System.Windows.Forms.Label
    Friend WithEvents btnOK As New System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Text = "Rank Up!"
        Me.ClientSize = New System.Drawing.Size(360, 150)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.BackColor = Color.Black
        Me.ForeColor = Color.Yellow
        lblMessage.SetBounds(16, 16, 328, 80)
        lblMessage.TextAlign = ContentAlignment.MiddleCenter
        btnOK.SetBounds(140, 108, 80, 30)
        btnOK.Text = "OK"
        btnOK.BackColor = Color.Gray
        Me.Controls.AddRange(New Control() {lblMessage, btnOK})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnOK
        paintPlayer(1) = paintPlayer(1) - 1
        lblMessage.Text = "Congratulations!" & vbCrLf & pstrPlayername & " has risen to the rank of" & vbCrLf & pastrRank(paintPlayer(1))
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
