' Asks the user for a number and leaves the answer as a string in pstrResponse. Loading, Cancel
' and Escape set it to "0". OK or Enter runs PROCESSTEXT, then BUTTONOK copies the checked text
' into pstrResponse and closes the form. Clicking a list item puts its index in the box.
Option Strict On
Option Explicit On 

Public Class frmInput

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' PROCESSTEXT sets this flag and BUTTONOK reads it; True means the text was accepted.
    ''' </summary>
    Private mblnOut As Boolean = False
    Private Sub frmInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Closing the form any way other than OK leaves "0" here.
        pstrResponse = "0"

        ' Place the default value
        txtResponse.Text = "1"

        ' Highlight the text field
        txtResponse.SelectionStart = 0
        txtResponse.SelectionLength = txtResponse.Text.Length
        txtResponse.Focus()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        BUTTONOK()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pstrResponse = "0"
        Close()
    End Sub
    Public Sub BUTTONOK()

        PROCESSTEXT()

        ' Empty text keeps the form open and returns focus to the box.
        If mblnOut = True Then
            pstrResponse = txtResponse.Text
            Close()
        Else
            txtResponse.Focus()
        End If
    End Sub
    Public Sub PROCESSTEXT()

        txtResponse.Text = Trim(txtResponse.Text)
        mblnOut = True

        If txtResponse.Text = "" Then
            mblnOut = False
        End If

        ' Text that is not numeric, such as "abc", becomes "0" and is still accepted.
        If mblnOut And IsNumeric(txtResponse.Text) = False Then
            txtResponse.Text = "0"
            mblnOut = True
        End If

    End Sub

    Private Sub txtResponse_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtResponse.KeyUp
        If e.KeyCode = Keys.Enter Then BUTTONOK()
        If e.KeyCode = Keys.Escape Then
            pstrResponse = "0"
            Close()
        End If
    End Sub

    Private Sub lstItem_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstItem.MouseUp
        ' With nothing selected, SelectedIndex is -1, so the box shows "-1".
        txtResponse.Text = CStr(lstItem.SelectedIndex)
    End Sub
End Class
