''' <summary>
''' Asks for a confirmation. Callers set lblTitle and add to lblMessage; Yes sets pblnExit, No
''' and the close box clear it.
''' </summary>
Public Class frmYesno
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As New System.Windows.Forms.Label
    Friend WithEvents lblMessage As New System.Windows.Forms.Label
    Friend WithEvents btnYes As New System.Windows.Forms.Button
    Friend WithEvents btnNo As New System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.Font = New System.Drawing.Font("Comic Sans MS", 9.75!)
        Me.ClientSize = New System.Drawing.Size(360, 170)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        ' With no control box, the dialog offers no close button, so Yes or No is the normal way
        ' to leave it.
        Me.ControlBox = False
        lblTitle.SetBounds(16, 12, 328, 24)
        lblTitle.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold)
        lblMessage.SetBounds(16, 40, 328, 72)
        ' Callers append to this text, so their words follow "Are you sure? ".
        lblMessage.Text = "Are you sure? "
        btnYes.SetBounds(176, 124, 80, 30)
        btnYes.Text = "Yes"
        btnNo.SetBounds(264, 124, 80, 30)
        btnNo.Text = "No"
        Me.Controls.AddRange(New Control() {lblTitle, lblMessage, btnYes, btnNo})
        Me.AcceptButton = btnYes
        ' Enter presses Yes and Escape presses No.
        Me.CancelButton = btnNo
        ' pblnExit is cleared at construction, so anything other than Yes leaves it False for the
        ' caller to read after the dialog.
        pblnExit = False
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        pblnExit = True
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        pblnExit = False
        Me.Close()
    End Sub
End Class
