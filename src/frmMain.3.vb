Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblMring = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.lblScore = New System.Windows.Forms.Label
        Me.lblKill = New System.Windows.Forms.Label
        Me.lblCoins = New System.Windows.Forms.Label
        Me.lblNRank = New System.Windows.Forms.Label
        Me.lblExp = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblHpoint = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblMaxpt = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblStrength = New System.Windows.Forms.Label
        Me.lblDexterity = New System.Windows.Forms.Label
        Me.lblIntell = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblComplete = New System.Windows.Forms.Label
        Me.lblArmour = New System.Windows.Forms.Label
        Me.lblWeapon = New System.Windows.Forms.Label
        Me.lblCRank = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnLoadGame = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.rtxtDesc = New BermudaTriangle.RichTextBoxHS
        Me.lblDesc = New System.Windows.Forms.Label
        Me.txtEvent = New System.Windows.Forms.TextBox
        Me.txtKeypress = New System.Windows.Forms.TextBox
        Me.LstInventory = New System.Windows.Forms.ListBox
        Me.btnSouth = New System.Windows.Forms.Button
        Me.btnEast = New System.Windows.Forms.Button
        Me.btnWest = New System.Windows.Forms.Button
        Me.btnNorth = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnAttack = New System.Windows.Forms.Button
        Me.btnRest = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.btnPick = New System.Windows.Forms.Button
        Me.btnDrop = New System.Windows.Forms.Button
        Me.btnBreak = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnUseItem = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSaveGame = New System.Windows.Forms.Button
        Me.btnNW = New System.Windows.Forms.Button
        Me.btnNE = New System.Windows.Forms.Button
        Me.btnSW = New System.Windows.Forms.Button
        Me.btnSE = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.lstExamine = New System.Windows.Forms.ListBox
        Me.lblExamine = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnOpt1 = New System.Windows.Forms.Button
        Me.btnOpt2 = New System.Windows.Forms.Button
        Me.btnOpt3 = New System.Windows.Forms.Button
        Me.lblOpt1 = New System.Windows.Forms.Label
        Me.lblOpt2 = New System.Windows.Forms.Label
        Me.lblOpt3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnOpt4 = New System.Windows.Forms.Button
        Me.lblOpt4 = New System.Windows.Forms.Label
        Me.btnTrader = New System.Windows.Forms.Button
        Me.btnIn = New System.Windows.Forms.Button
        Me.btnOut = New System.Windows.Forms.Button
        Me.lblRoomID = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(192, Byte))
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(192, Byte))
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Rank:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblMring)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.lblScore)
        Me.Panel1.Controls.Add(Me.lblKill)
        Me.Panel1.Controls.Add(Me.lblCoins)
        Me.Panel1.Controls.Add(Me.lblNRank)
        Me.Panel1.Controls.Add(Me.lblExp)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.lblHpoint)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblMaxpt)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.lblStrength)
        Me.Panel1.Controls.Add(Me.lblDexterity)
        Me.Panel1.Controls.Add(Me.lblIntell)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.lblComplete)
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(8, 168)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(168, 260)
        Me.Panel1.TabIndex = 2
        '
        'lblMring
        '
        Me.lblMring.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMring.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblMring.Location = New System.Drawing.Point(80, 141)
        Me.lblMring.Name = "lblMring"
        Me.lblMring.Size = New System.Drawing.Size(56, 15)
        Me.lblMring.TabIndex = 20
        Me.lblMring.Text = "lblMring"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label29.Location = New System.Drawing.Point(16, 136)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 29)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "Magnetic Stones:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScore
        '
        Me.lblScore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblScore.Location = New System.Drawing.Point(72, 215)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(88, 15)
        Me.lblScore.TabIndex = 18
        Me.lblScore.Text = "lblScore"
        '
        'lblKill
        '
        Me.lblKill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKill.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblKill.Location = New System.Drawing.Point(80, 171)
        Me.lblKill.Name = "lblKill"
        Me.lblKill.Size = New System.Drawing.Size(56, 15)
        Me.lblKill.TabIndex = 17
        Me.lblKill.Text = "lblKill"
        '
        'lblCoins
        '
        Me.lblCoins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoins.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblCoins.Location = New System.Drawing.Point(80, 192)
        Me.lblCoins.Name = "lblCoins"
        Me.lblCoins.Size = New System.Drawing.Size(73, 15)
        Me.lblCoins.TabIndex = 16
        Me.lblCoins.Text = "lblCoins"
        '
        'lblNRank
        '
        Me.lblNRank.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNRank.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblNRank.Location = New System.Drawing.Point(64, 30)
        Me.lblNRank.Name = "lblNRank"
        Me.lblNRank.Size = New System.Drawing.Size(96, 15)
        Me.lblNRank.TabIndex = 13
        Me.lblNRank.Text = "lblNRank"
        '
        'lblExp
        '
        Me.lblExp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExp.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblExp.Location = New System.Drawing.Point(64, 15)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(96, 15)
        Me.lblExp.TabIndex = 12
        Me.lblExp.Text = "lblExp"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 21)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Overall Score:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 22)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Monster Killed:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Gold Coins:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Next:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Exp:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label9.Location = New System.Drawing.Point(0, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Hit Point:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHpoint
        '
        Me.lblHpoint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpoint.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblHpoint.Location = New System.Drawing.Point(72, 56)
        Me.lblHpoint.Name = "lblHpoint"
        Me.lblHpoint.Size = New System.Drawing.Size(73, 15)
        Me.lblHpoint.TabIndex = 5
        Me.lblHpoint.Text = "lblHpoint"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 15)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Max HitPt:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxpt
        '
        Me.lblMaxpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxpt.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblMaxpt.Location = New System.Drawing.Point(72, 72)
        Me.lblMaxpt.Name = "lblMaxpt"
        Me.lblMaxpt.Size = New System.Drawing.Size(73, 15)
        Me.lblMaxpt.TabIndex = 6
        Me.lblMaxpt.Text = "lblMaxpt"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label14.Location = New System.Drawing.Point(0, 119)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 15)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Intelligence:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 15)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Dexterity:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 89)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 15)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Strength:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStrength
        '
        Me.lblStrength.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStrength.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblStrength.Location = New System.Drawing.Point(80, 89)
        Me.lblStrength.Name = "lblStrength"
        Me.lblStrength.Size = New System.Drawing.Size(56, 15)
        Me.lblStrength.TabIndex = 7
        Me.lblStrength.Text = "lblStrength"
        '
        'lblDexterity
        '
        Me.lblDexterity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDexterity.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblDexterity.Location = New System.Drawing.Point(80, 104)
        Me.lblDexterity.Name = "lblDexterity"
        Me.lblDexterity.Size = New System.Drawing.Size(56, 15)
        Me.lblDexterity.TabIndex = 8
        Me.lblDexterity.Text = "lblDexterity"
        '
        'lblIntell
        '
        Me.lblIntell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntell.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblIntell.Location = New System.Drawing.Point(80, 119)
        Me.lblIntell.Name = "lblIntell"
        Me.lblIntell.Size = New System.Drawing.Size(56, 15)
        Me.lblIntell.TabIndex = 9
        Me.lblIntell.Text = "lblIntell"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.Label18.Location = New System.Drawing.Point(16, 232)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 22)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Game %:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblComplete
        '
        Me.lblComplete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComplete.ForeColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblComplete.Location = New System.Drawing.Point(72, 238)
        Me.lblComplete.Name = "lblComplete"
        Me.lblComplete.Size = New System.Drawing.Size(60, 15)
        Me.lblComplete.TabIndex = 18
        Me.lblComplete.Text = "lblComplete"
        '
        'lblArmour
        '
        Me.lblArmour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblArmour.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArmour.ForeColor = System.Drawing.Color.Black
        Me.lblArmour.Location = New System.Drawing.Point(0, 136)
        Me.lblArmour.Name = "lblArmour"
        Me.lblArmour.Size = New System.Drawing.Size(160, 24)
        Me.lblArmour.TabIndex = 15
        Me.lblArmour.Text = "lblArmour"
        '
        'lblWeapon
        '
        Me.lblWeapon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWeapon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeapon.ForeColor = System.Drawing.Color.Black
        Me.lblWeapon.Location = New System.Drawing.Point(0, 97)
        Me.lblWeapon.Name = "lblWeapon"
        Me.lblWeapon.Size = New System.Drawing.Size(160, 23)
        Me.lblWeapon.TabIndex = 14
        Me.lblWeapon.Text = "lblWeapon"
        '
        'lblCRank
        '
        Me.lblCRank.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCRank.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRank.ForeColor = System.Drawing.Color.Black
        Me.lblCRank.Location = New System.Drawing.Point(0, 52)
        Me.lblCRank.Name = "lblCRank"
        Me.lblCRank.Size = New System.Drawing.Size(160, 30)
        Me.lblCRank.TabIndex = 11
        Me.lblCRank.Text = "lblCRank"
        '
        'lblName
        '
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Black
        Me.lblName.Location = New System.Drawing.Point(0, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(152, 15)
        Me.lblName.TabIndex = 10
        Me.lblName.Text = "lblName"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(192, Byte))
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(0, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Armour:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(192, Byte))
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(0, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Weapon:"
        '
        'btnLoadGame
        '
        Me.btnLoadGame.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
        Me.btnLoadGame.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoadGame.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadGame.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLoadGame.Location = New System.Drawing.Point(360, 536)
        Me.btnLoadGame.Name = "btnLoadGame"
        Me.btnLoadGame.Size = New System.Drawing.Size(88, 24)
        Me.btnLoadGame.TabIndex = 5
        Me.btnLoadGame.TabStop = False
        Me.btnLoadGame.Text = "LOAD GAME"
        Me.btnLoadGame.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnLoadGame, "LOAD PREVIOUSLY SAVED GAME")
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExit.Location = New System.Drawing.Point(448, 536)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(88, 24)
        Me.btnExit.TabIndex = 12
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "End Game"
        Me.ToolTip1.SetToolTip(Me.btnExit, "END CURRENT GAME AND RETURN TO TITLE SCREEN")
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.rtxtDesc)
        Me.Panel3.Controls.Add(Me.lblDesc)
        Me.Panel3.Controls.Add(Me.txtEvent)
        Me.Panel3.Controls.Add(Me.txtKeypress)
        Me.Panel3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(184, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(352, 536)
        Me.Panel3.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(0, 512)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 23)
        Me.Label15.TabIndex = 69
        Me.Label15.Text = "Command:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label15, "F1=Help on commands")
        '
        'rtxtDesc
        '
        Me.rtxtDesc.BackColor = System.Drawing.Color.Black
        Me.rtxtDesc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtDesc.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
        Me.rtxtDesc.Location = New System.Drawing.Point(8, 32)
        Me.rtxtDesc.Name = "rtxtDesc"
        Me.rtxtDesc.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtxtDesc.Size = New System.Drawing.Size(336, 152)
        Me.rtxtDesc.TabIndex = 39
        Me.rtxtDesc.Text = "rtxtDesc"
        '
        'lblDesc
        '
        Me.lblDesc.BackColor = System.Drawing.Color.Red
        Me.lblDesc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(7, 0)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(337, 32)
        Me.lblDesc.TabIndex = 27
        Me.lblDesc.Text = "lblDesc"
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEvent
        '
        Me.txtEvent.BackColor = System.Drawing.Color.Black
        Me.txtEvent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvent.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
        Me.txtEvent.Location = New System.Drawing.Point(8, 184)
        Me.txtEvent.Multiline = True
        Me.txtEvent.Name = "txtEvent"
        Me.txtEvent.ReadOnly = True
        Me.txtEvent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEvent.Size = New System.Drawing.Size(336, 328)
        Me.txtEvent.TabIndex = 38
        Me.txtEvent.Text = "txtEvent"
        '
        'txtKeypress
        '
        Me.txtKeypress.BackColor = System.Drawing.Color.Aqua
        Me.txtKeypress.Location = New System.Drawing.Point(64, 512)
        Me.txtKeypress.Name = "txtKeypress"
        Me.txtKeypress.Size = New System.Drawing.Size(272, 22)
        Me.txtKeypress.TabIndex = 68
        Me.txtKeypress.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtKeypress, "F1=Help on commands")
        Me.txtKeypress.WordWrap = False
        '
        'LstInventory
        '
        Me.LstInventory.BackColor = System.Drawing.Color.Blue
        Me.LstInventory.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstInventory.ForeColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
        Me.LstInventory.ItemHeight = 15
        Me.LstInventory.Location = New System.Drawing.Point(8, 432)
        Me.LstInventory.Name = "LstInventory"
        Me.LstInventory.Size = New System.Drawing.Size(168, 109)
        Me.LstInventory.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.LstInventory, "Inventory Lists (Max Holding limites=11 items)")
        '
        'btnSouth
        '
        Me.btnSouth.Cursor = System.Windows.Forms.Cursors.PanSouth
        Me.btnSouth.ForeColor = System.Drawing.Color.Transparent
        Me.btnSouth.Image = CType(resources.GetObject("btnSouth.Image"), System.Drawing.Image)
        Me.btnSouth.Location = New System.Drawing.Point(592, 88)
        Me.btnSouth.Name = "btnSouth"
        Me.btnSouth.Size = New System.Drawing.Size(32, 30)
        Me.btnSouth.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.btnSouth, "Go South (S)")
        '
        'btnEast
        '
        Me.btnEast.Cursor = System.Windows.Forms.Cursors.PanEast
        Me.btnEast.ForeColor = System.Drawing.Color.Transparent
        Me.btnEast.Image = CType(resources.GetObject("btnEast.Image"), System.Drawing.Image)
        Me.btnEast.Location = New System.Drawing.Point(624, 56)
        Me.btnEast.Name = "btnEast"
        Me.btnEast.Size = New System.Drawing.Size(32, 32)
        Me.btnEast.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.btnEast, "Go East (E)")
        '
        'btnWest
        '
        Me.btnWest.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.btnWest.ForeColor = System.Drawing.Color.Transparent
        Me.btnWest.Image = CType(resources.GetObject("btnWest.Image"), System.Drawing.Image)
        Me.btnWest.Location = New System.Drawing.Point(560, 56)
        Me.btnWest.Name = "btnWest"
        Me.btnWest.Size = New System.Drawing.Size(32, 32)
        Me.btnWest.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.btnWest, "Go West (W)")
        '
        'btnNorth
        '
        Me.btnNorth.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.btnNorth.ForeColor = System.Drawing.Color.Transparent
        Me.btnNorth.Image = CType(resources.GetObject("btnNorth.Image"), System.Drawing.Image)
        Me.btnNorth.Location = New System.Drawing.Point(592, 24)
        Me.btnNorth.Name = "btnNorth"
        Me.btnNorth.Size = New System.Drawing.Size(32, 32)
        Me.btnNorth.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.btnNorth, "Go North (N)")
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(544, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(173, 15)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "1. GO TO DIRECTION . . ."
        '
        'btnAttack
        '
        Me.btnAttack.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnAttack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAttack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttack.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnAttack.Location = New System.Drawing.Point(536, 304)
        Me.btnAttack.Name = "btnAttack"
        Me.btnAttack.Size = New System.Drawing.Size(64, 30)
        Me.btnAttack.TabIndex = 28
        Me.btnAttack.Text = "&ATTACK !"
        Me.ToolTip1.SetToolTip(Me.btnAttack, "Start the Battle!")
        '
        'btnRest
        '
        Me.btnRest.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnRest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRest.Location = New System.Drawing.Point(728, 336)
        Me.btnRest.Name = "btnRest"
        Me.btnRest.Size = New System.Drawing.Size(64, 29)
        Me.btnRest.TabIndex = 32
        Me.btnRest.Text = "&REST"
        Me.ToolTip1.SetToolTip(Me.btnRest, "Sleep for a while")
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(536, 288)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(140, 15)
        Me.Label28.TabIndex = 33
        Me.Label28.Text = "3. STANDARD ACTIONS"
        '
        'btnPick
        '
        Me.btnPick.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnPick.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPick.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPick.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPick.Location = New System.Drawing.Point(664, 304)
        Me.btnPick.Name = "btnPick"
        Me.btnPick.Size = New System.Drawing.Size(64, 30)
        Me.btnPick.TabIndex = 34
        Me.btnPick.Text = "&PICK"
        Me.ToolTip1.SetToolTip(Me.btnPick, "Pick Up an Item")
        '
        'btnDrop
        '
        Me.btnDrop.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnDrop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDrop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDrop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrop.Location = New System.Drawing.Point(664, 336)
        Me.btnDrop.Name = "btnDrop"
        Me.btnDrop.Size = New System.Drawing.Size(64, 30)
        Me.btnDrop.TabIndex = 35
        Me.btnDrop.Text = "&DROP"
        Me.ToolTip1.SetToolTip(Me.btnDrop, "Drop an Item")
        '
        'btnBreak
        '
        Me.btnBreak.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnBreak.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBreak.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBreak.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBreak.Location = New System.Drawing.Point(728, 304)
        Me.btnBreak.Name = "btnBreak"
        Me.btnBreak.Size = New System.Drawing.Size(64, 29)
        Me.btnBreak.TabIndex = 39
        Me.btnBreak.Text = "&BREAK"
        Me.ToolTip1.SetToolTip(Me.btnBreak, "Break Door/Item")
        '
        'btnOpen
        '
        Me.btnOpen.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.Location = New System.Drawing.Point(536, 336)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(64, 30)
        Me.btnOpen.TabIndex = 40
        Me.btnOpen.Text = "&OPEN"
        Me.ToolTip1.SetToolTip(Me.btnOpen, "Open Door")
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(600, 336)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 30)
        Me.btnClose.TabIndex = 41
        Me.btnClose.Text = "C&LOSE"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close Door")
        '
        'btnUseItem
        '
        Me.btnUseItem.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
        Me.btnUseItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUseItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseItem.Location = New System.Drawing.Point(600, 304)
        Me.btnUseItem.Name = "btnUseItem"
        Me.btnUseItem.Size = New System.Drawing.Size(64, 30)
        Me.btnUseItem.TabIndex = 42
        Me.btnUseItem.Text = "&USE"
        Me.ToolTip1.SetToolTip(Me.btnUseItem, "Use Weapon/Potion/Spell and other items")
        '
        'btnSaveGame
        '
        Me.btnSaveGame.BackColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.btnSaveGame.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveGame.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveGame.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSaveGame.Location = New System.Drawing.Point(272, 536)
        Me.btnSaveGame.Name = "btnSaveGame"
        Me.btnSaveGame.Size = New System.Drawing.Size(88, 24)
        Me.btnSaveGame.TabIndex = 6
        Me.btnSaveGame.TabStop = False
        Me.btnSaveGame.Text = "SAVE GAME"
        Me.btnSaveGame.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSaveGame, "SAVE CURRENT GAME")
        '
        'btnNW
        '
        Me.btnNW.Cursor = System.Windows.Forms.Cursors.PanNW
        Me.btnNW.Image = CType(resources.GetObject("btnNW.Image"), System.Drawing.Image)
        Me.btnNW.Location = New System.Drawing.Point(560, 24)
        Me.btnNW.Name = "btnNW"
        Me.btnNW.Size = New System.Drawing.Size(32, 32)
        Me.btnNW.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.btnNW, "Go Northwest")
        '
        'btnNE
        '
        Me.btnNE.Cursor = System.Windows.Forms.Cursors.PanNE
        Me.btnNE.Image = CType(resources.GetObject("btnNE.Image"), System.Drawing.Image)
        Me.btnNE.Location = New System.Drawing.Point(624, 24)
        Me.btnNE.Name = "btnNE"
        Me.btnNE.Size = New System.Drawing.Size(32, 32)
        Me.btnNE.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.btnNE, "Go Northeast")
        '
        'btnSW
        '
        Me.btnSW.Cursor = System.Windows.Forms.Cursors.PanSW
        Me.btnSW.Image = CType(resources.GetObject("btnSW.Image"), System.Drawing.Image)
        Me.btnSW.Location = New System.Drawing.Point(560, 88)
        Me.btnSW.Name = "btnSW"
        Me.btnSW.Size = New System.Drawing.Size(32, 32)
        Me.btnSW.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.btnSW, "Go Southwest")
        '
        'btnSE
        '
        Me.btnSE.Cursor = System.Windows.Forms.Cursors.PanSE
        Me.btnSE.Image = CType(resources.GetObject("btnSE.Image"), System.Drawing.Image)
        Me.btnSE.Location = New System.Drawing.Point(624, 88)
        Me.btnSE.Name = "btnSE"
        Me.btnSE.Size = New System.Drawing.Size(32, 32)
        Me.btnSE.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.btnSE, "Go Southeast")
        '
        'btnUp
        '
        Me.btnUp.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnUp.Cursor = System.Windows.Forms.Cursors.PanNorth
        Me.btnUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUp.ForeColor = System.Drawing.Color.Black
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUp.Location = New System.Drawing.Point(664, 32)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(64, 40)
        Me.btnUp.TabIndex = 63
        Me.btnUp.Text = "     UP"
        Me.ToolTip1.SetToolTip(Me.btnUp, "Go Up")
        '
        'btnDown
        '
        Me.btnDown.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnDown.Cursor = System.Windows.Forms.Cursors.PanSouth
        Me.btnDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDown.Location = New System.Drawing.Point(664, 72)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(64, 40)
        Me.btnDown.TabIndex = 64
        Me.btnDown.Text = "DOWN"
        Me.btnDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnDown, "Go Down")
        '
        'lstExamine
        '
        Me.lstExamine.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.lstExamine.Cursor = System.Windows.Forms.Cursors.Help
        Me.lstExamine.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExamine.ForeColor = System.Drawing.Color.Blue
        Me.lstExamine.ItemHeight = 14
        Me.lstExamine.Location = New System.Drawing.Point(536, 400)
        Me.lstExamine.Name = "lstExamine"
        Me.lstExamine.Size = New System.Drawing.Size(256, 158)
        Me.lstExamine.TabIndex = 47
        '
        'lblExamine
        '
        Me.lblExamine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExamine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExamine.Location = New System.Drawing.Point(536, 368)
        Me.lblExamine.Name = "lblExamine"
        Me.lblExamine.Size = New System.Drawing.Size(256, 30)
        Me.lblExamine.TabIndex = 49
        Me.lblExamine.Text = "4. EXAMINE ITEMS  (SELECT ONE) . . ."
        Me.lblExamine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(544, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(213, 22)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "2. SPECIAL OPTIONS/ACTIONS"
        '
        'btnOpt1
        '
        Me.btnOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpt1.Location = New System.Drawing.Point(544, 136)
        Me.btnOpt1.Name = "btnOpt1"
        Me.btnOpt1.Size = New System.Drawing.Size(20, 22)
        Me.btnOpt1.TabIndex = 52
        Me.btnOpt1.Text = "&1"
        '
        'btnOpt2
        '
        Me.btnOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpt2.Location = New System.Drawing.Point(544, 176)
        Me.btnOpt2.Name = "btnOpt2"
        Me.btnOpt2.Size = New System.Drawing.Size(20, 21)
        Me.btnOpt2.TabIndex = 53
        Me.btnOpt2.Text = "&2"
        '
        'btnOpt3
        '
        Me.btnOpt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpt3.Location = New System.Drawing.Point(544, 216)
        Me.btnOpt3.Name = "btnOpt3"
        Me.btnOpt3.Size = New System.Drawing.Size(20, 21)
        Me.btnOpt3.TabIndex = 54
        Me.btnOpt3.Text = "&3"
        '
        'lblOpt1
        '
        Me.lblOpt1.BackColor = System.Drawing.Color.Transparent
        Me.lblOpt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOpt1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpt1.Location = New System.Drawing.Point(568, 136)
        Me.lblOpt1.Name = "lblOpt1"
        Me.lblOpt1.Size = New System.Drawing.Size(186, 30)
        Me.lblOpt1.TabIndex = 55
        '
        'lblOpt2
        '
        Me.lblOpt2.BackColor = System.Drawing.Color.Transparent
        Me.lblOpt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOpt2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpt2.Location = New System.Drawing.Point(568, 176)
        Me.lblOpt2.Name = "lblOpt2"
        Me.lblOpt2.Size = New System.Drawing.Size(186, 29)
        Me.lblOpt2.TabIndex = 55
        '
        'lblOpt3
        '
        Me.lblOpt3.BackColor = System.Drawing.Color.Transparent
        Me.lblOpt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOpt3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpt3.Location = New System.Drawing.Point(568, 216)
        Me.lblOpt3.Name = "lblOpt3"
        Me.lblOpt3.Size = New System.Drawing.Size(186, 29)
        Me.lblOpt3.TabIndex = 55
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.lblArmour)
        Me.Panel2.Controls.Add(Me.lblWeapon)
        Me.Panel2.Controls.Add(Me.lblCRank)
        Me.Panel2.Controls.Add(Me.lblName)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel2.Location = New System.Drawing.Point(8, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(168, 160)
        Me.Panel2.TabIndex = 56
        '
        'btnOpt4
        '
        Me.btnOpt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpt4.Location = New System.Drawing.Point(544, 248)
        Me.btnOpt4.Name = "btnOpt4"
        Me.btnOpt4.Size = New System.Drawing.Size(20, 21)
        Me.btnOpt4.TabIndex = 54
        Me.btnOpt4.Text = "&4"
        '
        'lblOpt4
        '
        Me.lblOpt4.BackColor = System.Drawing.Color.Transparent
        Me.lblOpt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOpt4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpt4.Location = New System.Drawing.Point(568, 248)
        Me.lblOpt4.Name = "lblOpt4"
        Me.lblOpt4.Size = New System.Drawing.Size(186, 30)
        Me.lblOpt4.TabIndex = 55
        '
        'btnTrader
        '
        Me.btnTrader.Location = New System.Drawing.Point(744, 288)
        Me.btnTrader.Name = "btnTrader"
        Me.btnTrader.Size = New System.Drawing.Size(48, 16)
        Me.btnTrader.TabIndex = 45
        Me.btnTrader.Text = "TRADER (test)"
        Me.btnTrader.Visible = False
        '
        'btnIn
        '
        Me.btnIn.BackColor = System.Drawing.Color.LightBlue
        Me.btnIn.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.btnIn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIn.Image = CType(resources.GetObject("btnIn.Image"), System.Drawing.Image)
        Me.btnIn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnIn.Location = New System.Drawing.Point(728, 32)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(64, 40)
        Me.btnIn.TabIndex = 65
        Me.btnIn.Text = "IN"
        Me.btnIn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOut
        '
        Me.btnOut.BackColor = System.Drawing.Color.LightBlue
        Me.btnOut.Cursor = System.Windows.Forms.Cursors.PanEast
        Me.btnOut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOut.Image = CType(resources.GetObject("btnOut.Image"), System.Drawing.Image)
        Me.btnOut.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOut.Location = New System.Drawing.Point(728, 72)
        Me.btnOut.Name = "btnOut"
        Me.btnOut.Size = New System.Drawing.Size(64, 40)
        Me.btnOut.TabIndex = 66
        Me.btnOut.Text = "OUT"
        Me.btnOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRoomID
        '
        Me.lblRoomID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRoomID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoomID.Location = New System.Drawing.Point(152, 536)
        Me.lblRoomID.Name = "lblRoomID"
        Me.lblRoomID.Size = New System.Drawing.Size(112, 23)
        Me.lblRoomID.TabIndex = 69
        Me.lblRoomID.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(736, 112)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(32, 20)
        Me.TextBox1.TabIndex = 70
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(802, 563)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lblRoomID)
        Me.Controls.Add(Me.btnOut)
        Me.Controls.Add(Me.btnIn)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnSE)
        Me.Controls.Add(Me.btnSW)
        Me.Controls.Add(Me.btnNE)
        Me.Controls.Add(Me.btnNW)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblOpt1)
        Me.Controls.Add(Me.btnOpt3)
        Me.Controls.Add(Me.btnOpt2)
        Me.Controls.Add(Me.btnOpt1)
        Me.Controls.Add(Me.btnTrader)
        Me.Controls.Add(Me.btnUseItem)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnBreak)
        Me.Controls.Add(Me.btnDrop)
        Me.Controls.Add(Me.btnPick)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.btnRest)
        Me.Controls.Add(Me.btnAttack)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.btnSouth)
        Me.Controls.Add(Me.btnEast)
        Me.Controls.Add(Me.btnWest)
        Me.Controls.Add(Me.btnNorth)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSaveGame)
        Me.Controls.Add(Me.btnLoadGame)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblExamine)
        Me.Controls.Add(Me.lstExamine)
        Me.Controls.Add(Me.lblOpt2)
        Me.Controls.Add(Me.lblOpt3)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.btnOpt4)
        Me.Controls.Add(Me.lblOpt4)
        Me.Controls.Add(Me.LstInventory)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(812, 520)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "THE LOST DIMENSION"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
