''' <summary>
''' A text box that takes no typing, plus helpers that split text into words at spaces, carriage
''' returns and line feeds and read, replace, count or randomly pick those words. The instance
''' members work on the box's own Text. The shared members take either a file path, read as UTF-8,
''' or the text itself, chosen by an OptionString of "file" or "string". FindWord and ReplaceWord
''' count words from 1, while RandomWords returns 0-based positions, so callers add one before
''' passing them to FindWord.
''' </summary>
Public Class ReadOnlyTextBox

    Default Public ReadOnly Property FindWord(ByVal Index As Integer) As String
        Get
            ' Converting a String to Char keeps only its first character, so vbNewLine and vbCrLf
            ' both become a carriage return. A CR LF pair therefore leaves an empty entry between
            ' its two halves.
            Dim wordSplit() As Char = {" ", vbNewLine, vbCrLf, vbLf}
            Dim WordArray() As String = Me.Text.Split(wordSplit)
            ' Index is 1-based: for the text "a b" + CR LF + "c" the pieces are "a", "b", "" and
            ' "c", so FindWord(4) is "c" and FindWord(3) is "". An index below 1 or past the last
            ' piece throws IndexOutOfRangeException.
            Return WordArray(Index - 1)
        End Get
    End Property

    Default Public ReadOnly Property FindWord(ByVal Index() As Integer) As String()
        Get
            Dim wordSplit() As Char = {" ", vbNewLine, vbCrLf, vbLf}
            Dim tmpWordArray() As String = Me.Text.Split(wordSplit)
            ' One word for each index, in the order of Index.
            Dim WordArray(Index.Length - 1) As String
            For tmp As Integer = 0 To Index.Length - 1
                WordArray(tmp) = tmpWordArray(Index(tmp) - 1)
            Next
            Return WordArray
        End Get
    End Property
    '取代文字
    Public Shared Function ReplaceWord(ByVal WordString As String, ByVal OptionString As String, ByVal Index As Integer, ByVal ReplaceWords As String) As String
        Dim wordSplit() As Char = {" ", vbNewLine, vbCrLf, vbLf}

        Dim tmpWordArray() As String

        ' Only "file" and "string", in any letter case, fill the array.
        Select Case OptionString.ToLower
            Case "file"
                tmpWordArray = System.IO.File.ReadAllText(WordString, System.Text.Encoding.UTF8).Split(wordSplit)
            Case "string"
                tmpWordArray = WordString.Split(wordSplit)
        End Select

        tmpWordArray(Index - 1) = ReplaceWords

        Dim ReturnWords As String = ""
        ' The text is rebuilt with each non-blank piece followed by a space and each blank piece
        ' followed by CR LF. Replacing word 2 of "a b" + CR LF + "c" with "x" gives "a x " + CR LF
        ' + "c ", with a trailing space.
        For tmp As Integer = 0 To tmpWordArray.Length - 1

            If Not tmpWordArray(tmp).Trim = "" Then
                ReturnWords &= tmpWordArray(tmp) & " "
            Else
                ReturnWords &= tmpWordArray(tmp) & vbCrLf
            End If
        Next
        Return ReturnWords
    End Function
    '取代文字
    Public Shared Function ReplaceWord(ByVal WordString As String, ByVal OptionString As String, ByVal Index() As Integer, ByVal ReplaceWords() As String) As String
        Dim wordSplit() As Char = {" ", vbNewLine, vbCrLf, vbLf}

        Dim tmpWordArray() As String

        Select Case OptionString.ToLower
            Case "file"
                tmpWordArray = System.IO.File.ReadAllText(WordString, System.Text.Encoding.UTF8).Split(wordSplit)
            Case "string"
                tmpWordArray = WordString.Split(wordSplit)
        End Select

        For tmp As Integer = 0 To Index.Length - 1
            ' ReplaceWords must have at least as many entries as Index. If an index appears twice,
            ' its later replacement wins.
            tmpWordArray(Index(tmp) - 1) = ReplaceWords(tmp)
        Next

        Dim ReturnWords As String = ""
        For tmp As Integer = 0 To tmpWordArray.Length - 1

            If Not tmpWordArray(tmp).Trim = "" Then
                ReturnWords &= tmpWordArray(tmp) & " "
            Else
                ReturnWords &= tmpWordArray(tmp) & vbCrLf
            End If
        Next
        Return ReturnWords
    End Function

    '載入檔案
    Public WriteOnly Property LoadFile() As String
        Set(ByVal value As String)
            ' Setting the property replaces the box's Text with the whole file, decoded as UTF-8.
            Me.Text = System.IO.File.ReadAllText(value, System.Text.Encoding.UTF8)
        End Set
    End Property

    '陣列化
    Public Shared Function ToArrayWord(ByVal WordString As String, ByVal OptionString As String) As String()
        Dim wordSplit() As Char = {" ", vbNewLine, vbCrLf, vbLf}

        Dim tmpWordArray() As String

        Select Case OptionString.ToLower
            Case "file"
                tmpWordArray = System.IO.File.ReadAllText(WordString, System.Text.Encoding.UTF8).Split(wordSplit)
            Case "string"
                tmpWordArray = WordString.Split(wordSplit)
        End Select

        Return tmpWordArray
    End Function

    '計算長度
    Public Shared Function WordCount(ByVal WordString As String, ByVal OptionString As String) As Integer
        Dim wordSplit() As Char = {" ", vbNewLine, vbCrLf, vbLf}

        Dim tmpWordArray() As String

        Select Case OptionString.ToLower
            Case "file"
                tmpWordArray = System.IO.File.ReadAllText(WordString, System.Text.Encoding.UTF8).Split(wordSplit)
            Case "string"
                tmpWordArray = WordString.Split(wordSplit)
        End Select

        ' Empty pieces are counted too, so "a  b" with two spaces gives 3.
        Return tmpWordArray.Length

    End Function
    '亂數
    Public Shared Function RandomWords(ByVal Number As Integer, ByVal WordString As String, ByVal OptionString As String) As Integer()
        Dim WordArray() As String = ToArrayWord(WordString, OptionString)
        Dim myRnd As New Random
        Dim rnd As Integer = -1
        ' The array has Number + 1 slots, so one zero slot stays unfilled after the loop.
        Dim tmpArray(Number) As Integer
        Dim Chk As Boolean = True
        Dim cntNumber As Integer = 0
        ' A Number above the count of non-blank words is refused, as this loop would never end.
        If Number > WordArray.Count(Function(w) w.Trim <> "") Then Throw New ArgumentOutOfRangeException("Number")
        Do Until cntNumber = Number
            rnd = myRnd.Next(WordArray.Length)
            If Not WordArray(rnd).Trim.Equals("") And Not WordArray(rnd).Trim.Equals(vbNewLine) And Not WordArray(rnd).Trim.Equals(vbCr) And Not WordArray(rnd).Trim.Equals(vbLf) Then
                Chk = True
                For tmp2 As Integer = 0 To cntNumber - 1
                    If tmpArray(tmp2) = rnd Then
                        Chk = False
                        Exit For
                    End If
                Next

                If Chk Then
                    tmpArray(cntNumber) = rnd
                    cntNumber += 1
                End If
            End If
        Loop
        ' After sorting, the unfilled zero is at the front. The copy starts at slot 1 to skip it,
        ' which gives the chosen positions in ascending order. If position 0 was chosen, it
        ' remains as the first result.
        Array.Sort(tmpArray)
        Dim newrndArray(Number - 1) As Integer
        For tmpCnt As Integer = 0 To Number - 1
            newrndArray(tmpCnt) = tmpArray(tmpCnt + 1)
        Next
        Return newrndArray
    End Function


    Public Sub New()
        InitializeComponent()
        ' Delete, Shift+Insert and the context menu's Cut, Paste and Delete raise no KeyPress, so
        ' the box is read-only as well; it keeps the white background of an editable box.
        Me.ReadOnly = True
        Me.BackColor = System.Drawing.SystemColors.Window
    End Sub

    Private Sub ReadOnlyTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Each typed character is replaced, so typing adds nothing to the text.
        e.KeyChar = ""
    End Sub

End Class
