''' <summary>
''' A RichTextBox subclass that adds no members or behaviour of its own.
''' </summary>
Public Class RichTextBoxHS
    Inherits System.Windows.Forms.RichTextBox
End Class
