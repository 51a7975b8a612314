' Stand-in for the TextBoxX control that the Music List Manager's forms use, whose library
' can't be had here: an editable TextBox that can load a UTF-8 text file.
Public Class TextBoxX
    Inherits System.Windows.Forms.TextBox

    '載入檔案
    Public WriteOnly Property LoadFile() As String
        Set(ByVal value As String)
            Me.Text = System.IO.File.ReadAllText(value, System.Text.Encoding.UTF8)
        End Set
    End Property

End Class
