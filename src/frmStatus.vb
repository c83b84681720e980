''' <summary>
''' A small modeless window that tells what the game is loading. Show(message) shows it or
''' changes its text at once; Close() ends it.
''' </summary>
Public Class frmStatus
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblStatus As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        lblStatus = New System.Windows.Forms.Label
        lblStatus.Dock = DockStyle.Fill
        lblStatus.TextAlign = ContentAlignment.MiddleCenter
        lblStatus.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Controls.Add(lblStatus)
        Me.BackColor = Color.Black
        Me.ForeColor = Color.Yellow
        Me.ClientSize = New System.Drawing.Size(320, 80)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
    End Sub

    Public Overloads Sub Show(ByVal vstrMessage As String)
        ' LOADGAME shows it again after its error path has closed it.
        If Me.IsDisposed Then Exit Sub
        lblStatus.Text = vstrMessage
        MyBase.Show()
        Me.Refresh()
    End Sub
End Class
