<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrader
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lstItem As System.Windows.Forms.ListBox
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnConfirm As System.Windows.Forms.Button
    Friend WithEvents lblCoin As System.Windows.Forms.Label
    Friend WithEvents lblPlayerCoin As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents btnSell As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnPotion As System.Windows.Forms.Button
    Friend WithEvents btnWeapon As System.Windows.Forms.Button
    Friend WithEvents btnArmour As System.Windows.Forms.Button
    Friend WithEvents btnSpell As System.Windows.Forms.Button
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btnBuy = New System.Windows.Forms.Button
        Me.btnSell = New System.Windows.Forms.Button
        Me.lstItem = New System.Windows.Forms.ListBox
        Me.lblItem = New System.Windows.Forms.Label
        Me.lblCoin = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnConfirm = New System.Windows.Forms.Button
        Me.lblPlayerCoin = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnPotion = New System.Windows.Forms.Button
        Me.btnWeapon = New System.Windows.Forms.Button
        Me.btnArmour = New System.Windows.Forms.Button
        Me.btnSpell = New System.Windows.Forms.Button
        Me.lblDesc = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(24, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(584, 32)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Your personal Trader: Buy and Sell almost anything . . ."
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBuy
        '
        Me.btnBuy.Location = New System.Drawing.Point(32, 56)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(112, 24)
        Me.btnBuy.TabIndex = 1
        Me.btnBuy.Text = "&BUY AN ITEM"
        '
        'btnSell
        '
        Me.btnSell.Location = New System.Drawing.Point(176, 56)
        Me.btnSell.Name = "btnSell"
        Me.btnSell.Size = New System.Drawing.Size(104, 23)
        Me.btnSell.TabIndex = 2
        Me.btnSell.Text = "&SELL AN ITEM"
        '
        'lstItem
        '
        Me.lstItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstItem.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstItem.ItemHeight = 17
        Me.lstItem.Location = New System.Drawing.Point(24, 168)
        Me.lstItem.Name = "lstItem"
        Me.lstItem.Size = New System.Drawing.Size(248, 191)
        Me.lstItem.TabIndex = 3
        '
        'lblItem
        '
        Me.lblItem.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.Location = New System.Drawing.Point(352, 96)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(248, 16)
        Me.lblItem.TabIndex = 6
        Me.lblItem.Text = "lblItem"
        '
        'lblCoin
        '
        Me.lblCoin.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoin.Location = New System.Drawing.Point(352, 120)
        Me.lblCoin.Name = "lblCoin"
        Me.lblCoin.Size = New System.Drawing.Size(240, 16)
        Me.lblCoin.TabIndex = 7
        Me.lblCoin.Text = "lblCoin"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(24, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(312, 24)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "STEP 1: SELECT BUY OR SELL"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Yellow
        Me.Label3.Location = New System.Drawing.Point(24, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(312, 24)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "STEP 2: SELECT A PRODUCT TYPE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(352, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 24)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "STEP 4: CONFIRM TRANSACTION"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(352, 64)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(200, 24)
        Me.lblStatus.TabIndex = 11
        Me.lblStatus.Text = "lblStatus"
        '
        'btnConfirm
        '
        Me.btnConfirm.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirm.Location = New System.Drawing.Point(344, 176)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(248, 48)
        Me.btnConfirm.TabIndex = 12
        Me.btnConfirm.Text = "CONFIRM BUY THE SELECTED ITEM !"
        Me.btnConfirm.Visible = False
        '
        'lblPlayerCoin
        '
        Me.lblPlayerCoin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblPlayerCoin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlayerCoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerCoin.Location = New System.Drawing.Point(440, 232)
        Me.lblPlayerCoin.Name = "lblPlayerCoin"
        Me.lblPlayerCoin.Size = New System.Drawing.Size(152, 24)
        Me.lblPlayerCoin.TabIndex = 13
        Me.lblPlayerCoin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(512, 320)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 40)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "Exit"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(368, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Player's Gold Coins:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(24, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(312, 24)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "STEP 3: CHOOSE AN ITEM TO TRADE"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPotion
        '
        Me.btnPotion.Enabled = False
        Me.btnPotion.Location = New System.Drawing.Point(24, 112)
        Me.btnPotion.Name = "btnPotion"
        Me.btnPotion.TabIndex = 16
        Me.btnPotion.Text = "POTION"
        '
        'btnWeapon
        '
        Me.btnWeapon.Enabled = False
        Me.btnWeapon.Location = New System.Drawing.Point(104, 112)
        Me.btnWeapon.Name = "btnWeapon"
        Me.btnWeapon.TabIndex = 17
        Me.btnWeapon.Text = "WEAPON"
        '
        'btnArmour
        '
        Me.btnArmour.Enabled = False
        Me.btnArmour.Location = New System.Drawing.Point(264, 112)
        Me.btnArmour.Name = "btnArmour"
        Me.btnArmour.TabIndex = 18
        Me.btnArmour.Text = "ARMOUR"
        '
        'btnSpell
        '
        Me.btnSpell.Enabled = False
        Me.btnSpell.Location = New System.Drawing.Point(184, 112)
        Me.btnSpell.Name = "btnSpell"
        Me.btnSpell.Size = New System.Drawing.Size(72, 24)
        Me.btnSpell.TabIndex = 19
        Me.btnSpell.Text = "SPELL"
        '
        'lblDesc
        '
        Me.lblDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(352, 144)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(248, 32)
        Me.lblDesc.TabIndex = 20
        Me.lblDesc.Text = "lblDesc"
        '
        'frmTrader
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(616, 373)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.btnSpell)
        Me.Controls.Add(Me.btnArmour)
        Me.Controls.Add(Me.btnWeapon)
        Me.Controls.Add(Me.btnPotion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblPlayerCoin)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCoin)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.lstItem)
        Me.Controls.Add(Me.btnSell)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label5)
        Me.Name = "frmTrader"
        Me.ShowInTaskbar = False
        Me.Text = "TRADER"
        Me.ResumeLayout(False)

    End Sub

End Class
