' Stand-in for the Jet OLE DB engine, which can't be had off Windows (Mono has no OLE DB). It
' keeps only what CONNECTDATA and CONNECTDATA2 call, and answers "SELECT * FROM <table>" from the
' database file that the connection string's Data Source names, opened from the working
' directory as Jet opens a relative name. The file is this stand-in's own plain text: each table
' is a "[NAME]" line, then a tab-separated line of column names, then one tab-separated row a
' line. Values are handed on as text; blank lines and lines starting with "#" are skipped.
Imports System.Data
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private mstrSource As String

        Public Sub New(ByVal vstrConnect As String)
            Dim strPart As String
            For Each strPart In vstrConnect.Split(";"c)
                Dim intEq As Integer = strPart.IndexOf("="c)
                If intEq > 0 AndAlso String.Compare(strPart.Substring(0, intEq).Trim, "Data Source", True) = 0 Then
                    mstrSource = strPart.Substring(intEq + 1).Trim
                End If
            Next
        End Sub

        Public Sub Open()
            If mstrSource = "" OrElse Not File.Exists(mstrSource) Then
                Throw New InvalidOperationException("Could not find file '" & Path.GetFullPath(If(mstrSource, "")) & "'.")
            End If
        End Sub

        Public Sub Close()
        End Sub

        ''' <summary>The lines of one table: its column names, then its rows.</summary>
        Friend Function ReadTable(ByVal vstrTable As String) As List(Of String())
            Dim lstRows As List(Of String()) = Nothing
            Dim strLine As String
            For Each strLine In File.ReadAllLines(mstrSource)
                If strLine.Trim = "" OrElse strLine.StartsWith("#") Then Continue For
                If strLine.StartsWith("[") AndAlso strLine.TrimEnd.EndsWith("]") Then
                    If lstRows IsNot Nothing Then Exit For
                    If String.Compare(strLine.Trim.Trim("["c, "]"c), vstrTable, True) = 0 Then lstRows = New List(Of String())
                ElseIf lstRows IsNot Nothing Then
                    lstRows.Add(strLine.Split(ControlChars.Tab))
                End If
            Next
            If lstRows Is Nothing Then
                Throw New InvalidOperationException("The database engine cannot find the input table or query '" & vstrTable & "'.")
            End If
            Return lstRows
        End Function
    End Class

    Public Class OleDbCommand
        Public CommandText As String
        Public Connection As OleDbConnection
        Public CommandTimeout As Integer = 30

        Public Sub New(ByVal vstrSQL As String, ByVal vobjConnection As OleDbConnection)
            CommandText = vstrSQL
            Connection = vobjConnection
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public SelectCommand As OleDbCommand

        ''' <summary>Adds the rows of the command's table to the named DataTable of the DataSet.</summary>
        Public Function Fill(ByVal vobjDataSet As DataSet, ByVal vstrTable As String) As Integer
            Dim objMatch As Match = Regex.Match(SelectCommand.CommandText, "^\s*SELECT\s+\*\s+FROM\s+\[?(\w+)\]?\s*;?\s*$", RegexOptions.IgnoreCase)
            If Not objMatch.Success Then
                Throw New InvalidOperationException("Syntax error in query: '" & SelectCommand.CommandText & "'.")
            End If
            Dim lstRows As List(Of String()) = SelectCommand.Connection.ReadTable(objMatch.Groups(1).Value)
            If Not vobjDataSet.Tables.Contains(vstrTable) Then vobjDataSet.Tables.Add(vstrTable)
            Dim objTable As DataTable = vobjDataSet.Tables(vstrTable)
            Dim strName As String
            For Each strName In lstRows(0)
                If Not objTable.Columns.Contains(strName) Then objTable.Columns.Add(strName, GetType(String))
            Next
            Dim n As Integer
            For n = 1 To lstRows.Count - 1
                objTable.Rows.Add(lstRows(n))
            Next
            Return lstRows.Count - 1
        End Function
    End Class

End Namespace
