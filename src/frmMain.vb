' Declares the main window form: the controls it shows, the data it holds, its constructor and its
' cleanup. The controls are labels, buttons, panels, list boxes, text boxes, a tooltip and one
' RichTextBoxHS, all declared WithEvents so that Handles clauses can bind to their events. The
' designer's InitializeComponent, called from the constructor, creates them. Eleven DataSets plus
' a table and row reference hold data, and a few flags and counters keep state between event
' handlers. Dispose releases the designer's component container before handing off to the base
' form.
Imports System.Security.Cryptography.DESCryptoServiceProvider
Imports System.Media.SoundPlayer
Imports WMPLib
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause on them in the partial class rebinds
    ''' automatically whenever a field is assigned. Each field stays Nothing until
    ''' InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblNRank As System.Windows.Forms.Label
    Friend WithEvents lblWeapon As System.Windows.Forms.Label
    Friend WithEvents lblArmour As System.Windows.Forms.Label
    Friend WithEvents lblCoins As System.Windows.Forms.Label
    Friend WithEvents lblKill As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents lblMaxpt As System.Windows.Forms.Label
    Friend WithEvents lblDexterity As System.Windows.Forms.Label
    Friend WithEvents lblIntell As System.Windows.Forms.Label
    Friend WithEvents btnLoadGame As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents btnNorth As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnAttack As System.Windows.Forms.Button
    Friend WithEvents btnRest As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnPick As System.Windows.Forms.Button
    Friend WithEvents btnDrop As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblMring As System.Windows.Forms.Label
    Friend WithEvents txtEvent As System.Windows.Forms.TextBox
    Friend WithEvents lblExp As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCRank As System.Windows.Forms.Label
    Friend WithEvents lblHpoint As System.Windows.Forms.Label
    Friend WithEvents lblStrength As System.Windows.Forms.Label
    Friend WithEvents btnWest As System.Windows.Forms.Button
    Friend WithEvents btnSouth As System.Windows.Forms.Button
    Friend WithEvents btnEast As System.Windows.Forms.Button
    Friend WithEvents btnUseItem As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LstInventory As System.Windows.Forms.ListBox
    Friend WithEvents lstExamine As System.Windows.Forms.ListBox
    Friend WithEvents lblExamine As System.Windows.Forms.Label
    Friend WithEvents btnBreak As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnOpt1 As System.Windows.Forms.Button
    Friend WithEvents btnOpt2 As System.Windows.Forms.Button
    Friend WithEvents lblOpt1 As System.Windows.Forms.Label
    Friend WithEvents lblOpt2 As System.Windows.Forms.Label
    Friend WithEvents lblOpt3 As System.Windows.Forms.Label
    Friend WithEvents btnOpt3 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblComplete As System.Windows.Forms.Label
    Friend WithEvents btnOpt4 As System.Windows.Forms.Button
    Friend WithEvents lblOpt4 As System.Windows.Forms.Label
    Friend WithEvents btnTrader As System.Windows.Forms.Button
    Friend WithEvents btnSaveGame As System.Windows.Forms.Button
    ''' <summary>
    ''' This is the only control typed as RichTextBoxHS rather than a System.Windows.Forms type, so
    ''' its events and members come from that class.
    ''' </summary>
    Friend WithEvents rtxtDesc As RichTextBoxHS
    Friend WithEvents btnNW As System.Windows.Forms.Button
    Friend WithEvents btnNE As System.Windows.Forms.Button
    Friend WithEvents btnSW As System.Windows.Forms.Button
    Friend WithEvents btnSE As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnIn As System.Windows.Forms.Button
    Friend WithEvents btnOut As System.Windows.Forms.Button
    Friend WithEvents txtKeypress As System.Windows.Forms.TextBox
    Friend WithEvents lblRoomID As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label

    ''' <summary>
    ''' The New initializers create all eleven DataSets along with the form, so none of them is
    ''' Nothing once the constructor starts. They are separate objects, so filling or clearing one
    ''' leaves the others unchanged.
    ''' </summary>
    Private ds As New DataSet
    Private ds2 As New DataSet
    Private ds3 As New DataSet
    Private ds4 As New DataSet
    Private ds5 As New DataSet
    Private ds6 As New DataSet
    Private ds7 As New DataSet
    Private ds8 As New DataSet
    Private ds9 As New DataSet
    Private ds10 As New DataSet
    Private ds11 As New DataSet
    ''' <summary>
    ''' These have no initializer, so they stay Nothing until code assigns them. Any member access
    ''' before that assignment throws a NullReferenceException.
    ''' </summary>
    Private dt As DataTable
    Private dr As DataRow

    Private strSQL As String
    ''' <summary>
    ''' These start at 1 and True rather than the default 0 and False. Code reading them before any
    ''' handler runs sees these starting values.
    ''' </summary>
    Private mintDataset As Integer = 1
    Private mblnNewRoom As Boolean = True
    Private mblnGen As Boolean = False
    Private mblnGen2 As Boolean = False
    ''' <summary>
    ''' With no initializer, this is 0 when the form is built.
    ''' </summary>
    Private mintMonSelected As Integer
    Private mintEventLine As Integer = 1

    ''' <summary>
    ''' VB runs the field initializers above after the base Form constructor and before
    ''' InitializeComponent. The DataSets therefore already exist while the controls are being
    ''' created and laid out.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, Dispose was called from the finalizer, and other managed
        ' objects must not be touched then. The components check also skips cleanup when the
        ' designer created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths, so the base form always releases its window handle and child
        ' controls even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
