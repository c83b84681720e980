''' <summary>
''' Asks for a line of text. OK (or Enter) leaves it in pstrResponse; Cancel, Escape and the
''' close box leave "".
''' </summary>
Public Class frmEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDisplay As New System.Windows.Forms.Label
    Friend WithEvents txtEntry As New System.Windows.Forms.TextBox
    Friend WithEvents lblRemark As New System.Windows.Forms.Label
    Friend WithEvents btnOK As New System.Windows.Forms.Button
    Friend WithEvents btnCancel As New System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.Font = New System.Drawing.Font("Comic Sans MS", 9.75!)
        Me.ClientSize = New System.Drawing.Size(360, 200)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        lblDisplay.SetBounds(16, 12, 328, 24)
        txtEntry.SetBounds(16, 40, 328, 26)
        lblRemark.SetBounds(16, 76, 328, 64)
        btnOK.SetBounds(176, 152, 80, 30)
        btnOK.Text = "OK"
        btnCancel.SetBounds(264, 152, 80, 30)
        btnCancel.Text = "Cancel"
        ' When the form is shown with ShowDialog, this DialogResult closes it without a click
        ' handler, so pstrResponse keeps the "" that Load set.
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lblDisplay, txtEntry, lblRemark, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Private Sub frmEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs on each showing, so an answer from an earlier showing never survives Cancel,
        ' Escape or the close box.
        pstrResponse = ""
        ' Any text the caller put in txtEntry is selected, so the first key typed replaces it.
        txtEntry.SelectAll()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Trim strips leading and trailing spaces, so "  Ann " gives "Ann", and an all-blank entry
        ' gives "" just as Cancel does.
        pstrResponse = Trim(txtEntry.Text)
        Me.Close()
    End Sub
End Class
