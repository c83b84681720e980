Option Strict On
Option Explicit On 

Partial Class frmLicense
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents rtxtDisplay As System.Windows.Forms.RichTextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rtxtDisplay = New System.Windows.Forms.RichTextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'rtxtDisplay
        '
        Me.rtxtDisplay.Location = New System.Drawing.Point(8, 8)
        Me.rtxtDisplay.Name = "rtxtDisplay"
        Me.rtxtDisplay.ReadOnly = True
        Me.rtxtDisplay.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtxtDisplay.Size = New System.Drawing.Size(472, 224)
        Me.rtxtDisplay.TabIndex = 0
        Me.rtxtDisplay.Text = "GUI LNR Agreement."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(200, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK"
        '
        'frmLicense
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(490, 279)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.rtxtDisplay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLicense"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LAND OF NO RETURN (BASIC EDITION) TERMS AND CONDITIONS"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
