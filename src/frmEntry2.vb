''' <summary>
''' The picker of open, close and break. The caller fills lstItem (position 0 is "do nothing")
''' and calls Type with the action; OK leaves the chosen position in pintResponse, and Cancel,
''' Escape and the close box leave 0.
''' </summary>
Public Class frmEntry2
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDisplay As New System.Windows.Forms.Label
    Friend WithEvents lstItem As New System.Windows.Forms.ListBox
    Friend WithEvents txtDesc As New System.Windows.Forms.TextBox
    Friend WithEvents btnOK As New System.Windows.Forms.Button
    Friend WithEvents btnCancel As New System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.Font = New System.Drawing.Font("Comic Sans MS", 9.75!)
        Me.ClientSize = New System.Drawing.Size(360, 320)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        lblDisplay.SetBounds(16, 12, 328, 24)
        lstItem.SetBounds(16, 40, 328, 180)
        lstItem.BackColor = Color.Blue
        lstItem.ForeColor = Color.White
        txtDesc.SetBounds(16, 228, 328, 40)
        txtDesc.Multiline = True
        txtDesc.ReadOnly = True
        btnOK.SetBounds(176, 278, 80, 30)
        ' Only Cancel has a DialogResult, so OK closes the form through btnOK_Click alone.
        btnCancel.SetBounds(264, 278, 80, 30)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lblDisplay, lstItem, txtDesc, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    ''' <summary>
    ''' Type must be called after lstItem is filled. Selecting position 0 means that pressing OK
    ''' without choosing leaves pintResponse at 0. An empty list selects nothing.
    ''' </summary>
    Public Sub Type(ByVal vstrAction As String)
        Me.Text = vstrAction
        If lstItem.Items.Count > 0 Then lstItem.SelectedIndex = 0
    End Sub

    Private Sub frmEntry2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs when the form is shown, after Type, and resets the answer that OK may later
        ' replace.
        pintResponse = 0
    End Sub

    ''' <summary>
    ''' A double-click on an entry confirms it the same way as OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, lstItem.DoubleClick
        ' Only positions above 0 are stored. Position 0, or no selection (-1), leaves the 0 from
        ' Load. Picking the third entry stores 2.
        If lstItem.SelectedIndex > 0 Then pintResponse = lstItem.SelectedIndex
        Me.Close()
    End Sub
End Class
