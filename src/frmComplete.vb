''' <summary>
''' Shown when the stones are placed: lists the missions that paintSpecial(15), (16) and (17)
''' record, and leaves the count in pstrDisplay for the event log.
''' </summary>
Public Class frmComplete
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMessage As New System.Windows.Forms.Label
    Friend WithEvents btnOK As New System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Text = "Mission Completed!"
        Me.ClientSize = New System.Drawing.Size(400, 220)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.BackColor = Color.Black
        Me.ForeColor = Color.Yellow
        ' The label is 150 pixels high, which leaves room for the heading, a blank line, three
        ' mission lines and the total.
        lblMessage.SetBounds(16, 16, 368, 150)
        btnOK.SetBounds(160, 178, 80, 30)
        btnOK.Text = "OK"
        btnOK.BackColor = Color.Gray
        Me.Controls.AddRange(New Control() {lblMessage, btnOK})
        Me.AcceptButton = btnOK
        ' Enter and Escape both press btnOK, so every way out runs btnOK_Click and closes the
        ' form.
        Me.CancelButton = btnOK

        ' Entry n pairs with paintSpecial(15 + n), so the order here must match flags 15, 16 and
        ' 17. The item and monster names are read in the constructor, so they must be loaded
        ' before the form is created.
        Dim astrMission() As String = {"Bring back the " & pastrItem(218), "Bring back the " & pastrItem(5), "Slay the " & pastrMonster(47)}
        Dim intDone, n As Integer
        lblMessage.Text = pstrPlayername & " escaped from the triangle!" & vbCrLf & vbCrLf
        For n = 0 To 2
            ' Only a flag of exactly 1 counts. For example, flags 1, 0, 1 give "Completed, Failed,
            ' Completed" and a total of 2.
            If paintSpecial(15 + n) = 1 Then intDone += 1
            lblMessage.Text &= astrMission(n) & ": " & IIf(paintSpecial(15 + n) = 1, "Completed", "Failed") & vbCrLf
        Next
        ' pstrDisplay is overwritten at construction, so the caller can log it as soon as the form
        ' exists.
        pstrDisplay = "Special missions completed: " & intDone & " of 3"
        lblMessage.Text &= vbCrLf & pstrDisplay
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
