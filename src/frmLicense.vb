Option Strict On
Option Explicit On 

Public Class frmLicense

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabulateInfo("/txt/license.rtf")
    End Sub
    Public Sub TabulateInfo(ByVal strfilename As String)

        rtxtDisplay.Clear()

        ' The file is looked up under the application's base directory, not the working directory.
        strfilename = System.AppDomain.CurrentDomain.BaseDirectory & strfilename
        ' LoadFile throws if the file is missing or is not valid RTF.
        rtxtDisplay.LoadFile(strfilename, RichTextBoxStreamType.RichText)


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

End Class
