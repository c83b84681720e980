''' <summary>
''' Answers the modal dialogs that the game opens while a test runs: a WinForms timer, started
''' before the call, ticks inside the dialog's message loop and hands each new dialog to the
''' next answer in the queue; messages are read and battles played to their end. With no answer
''' left, a dialog is closed through its accept button.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly mobjTimer As New Timer
    Private ReadOnly mqueAnswers As New Queue(Of Action(Of Form))
    Private ReadOnly mlstSeen As New List(Of Form)
    Public ReadOnly Shown As New List(Of String)
    ''' <summary>The title and text of each message read.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ByVal ParamArray vaAnswers() As Action(Of Form))
        For Each objAnswer As Action(Of Form) In vaAnswers
            mqueAnswers.Enqueue(objAnswer)
        Next
        mobjTimer.Interval = 20
        AddHandler mobjTimer.Tick, AddressOf Tick
        mobjTimer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A battle plays on: its rounds are hurried, and it is left once it has ended.
            If TypeOf frm Is frmBattle AndAlso mlstSeen.Contains(frm) Then
                Dim frmFight As frmBattle = CType(frm, frmBattle)
                If frmFight.btnExit.Enabled Then frmFight.btnExit.PerformClick() Else frmFight.Timer1.Interval = 1
                Continue For
            End If
            If Not frm.Modal OrElse mlstSeen.Contains(frm) OrElse Not frm.Visible Then Continue For
            mlstSeen.Add(frm)
            Shown.Add(frm.GetType.Name)
            If TypeOf frm Is frmBattle Then
                Continue For
            ElseIf TypeOf frm Is frmMessage Then
                Messages.Add(CType(frm, frmMessage).lblTitle.Text & ": " & CType(frm, frmMessage).lblMessage.Text)
                CType(frm, frmMessage).Button1.PerformClick()
            ElseIf mqueAnswers.Count > 0 Then
                ' Run after this tick, so that the dialogs an answer opens are answered too.
                Dim objAnswer As Action(Of Form) = mqueAnswers.Dequeue()
                frm.BeginInvoke(New Action(Sub() objAnswer(frm)))
            ElseIf frm.AcceptButton IsNot Nothing Then
                frm.AcceptButton.PerformClick()
            Else
                frm.Close()
            End If
        Next
    End Sub

    ''' <summary>An answer that presses a title button: 1 New Game, 2 Load Game.</summary>
    Public Shared Function Title(ByVal vintChoice As Integer) As Action(Of Form)
        Return Sub(frm As Form)
                   If vintChoice = 1 Then CType(frm, frmTitle).btnNewGame.PerformClick() Else CType(frm, frmTitle).btnLoadGame.PerformClick()
               End Sub
    End Function

    ''' <summary>An answer that types a text into frmEntry and presses OK.</summary>
    Public Shared Function Entry(ByVal vstrText As String) As Action(Of Form)
        Return Sub(frm As Form)
                   CType(frm, frmEntry).txtEntry.Text = vstrText
                   CType(frm, frmEntry).btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>An answer that types a number into frmInput and presses OK.</summary>
    Public Shared Function Input(ByVal vstrText As String) As Action(Of Form)
        Return Sub(frm As Form)
                   CType(frm, frmInput).txtResponse.Text = vstrText
                   CType(frm, frmInput).btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>An answer that picks a list position in frmEntry2 and presses OK.</summary>
    Public Shared Function Pick(ByVal vintIndex As Integer) As Action(Of Form)
        Return Sub(frm As Form)
                   CType(frm, frmEntry2).lstItem.SelectedIndex = vintIndex
                   CType(frm, frmEntry2).btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>An answer that presses the button of that text (a message box's Yes or No).</summary>
    Public Shared Function Press(ByVal vstrText As String) As Action(Of Form)
        Return Sub(frm As Form) FindAll(frm).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = vstrText).PerformClick()
    End Function

    ''' <summary>An answer that types a file name into the open-file dialog and opens it.</summary>
    Public Shared Function OpenFile(ByVal vstrName As String) As Action(Of Form)
        Return Sub(frm As Form)
                   FindAll(frm).Where(Function(c) c.GetType Is GetType(ComboBox)).Last().Text = vstrName
                   Press("Open")(frm)
               End Sub
    End Function

    Private Shared Function FindAll(ByVal ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(FindAll(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjTimer.Stop()
        mobjTimer.Dispose()
    End Sub
End Class
