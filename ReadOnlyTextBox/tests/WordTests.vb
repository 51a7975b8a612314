Imports System.IO
Imports System.Reflection
Imports Box = ReadOnlyTextBox.ReadOnlyTextBox

''' <summary>The jobs of ReadOnlyTextBox and the word rules they rest on.</summary>
Public Class WordTests
    ' Split on space, CR and LF: "a", "b", "", "c".
    Private Const Lyrics As String = "a b" & vbCrLf & "c"

    ''' <summary>
    ''' GetTempFileName creates an empty file, which is then overwritten with the text as UTF-8.
    ''' </summary>
    Private Shared Function NewFile(ByVal text As String) As String
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, text, System.Text.Encoding.UTF8)
        Return file
    End Function

    <Fact>
    Public Sub FindWord_ByOneBasedIndex_ALineBreakGivingAnEmptyWord()
        Dim box As New Box With {.Text = Lyrics}
        ' box(n) calls the default FindWord property, and index 3 is the empty entry between CR
        ' and LF.
        Assert.Equal({"a", "b", "", "c"}, {box(1), box(2), box(3), box(4)})
    End Sub

    <Fact>
    Public Sub FindWord_ByIndexes_GivesOneWordEach_InTheirOrder()
        Dim box As New Box With {.Text = Lyrics}
        ' Index 4 then 1 gives c then a, so the result follows the order of the indexes and not of
        ' the text.
        Assert.Equal({"c", "a"}, box.FindWord(New Integer() {4, 1}))
    End Sub

    <Fact>
    Public Sub ReplaceWord_OneIndexFromAString_JoinsWordsWithASpaceAndEmptyOnesWithCrLf()
        ' "String" is matched in any case, and the trailing space after c comes from joining every
        ' non-blank word with a space.
        Assert.Equal("a x " & vbCrLf & "c ", Box.ReplaceWord(Lyrics, "String", 2, "x"))
    End Sub

    <Fact>
    Public Sub ReplaceWord_ArraysFromAFile_InAnyCase_TheLastOfARepeatedIndexWins()
        Dim file As String = NewFile(Lyrics)
        ' The replacements run as 1 to x, 4 to y, then 1 to z, so position 1 ends as z.
        Assert.Equal("z b " & vbCrLf & "y ", Box.ReplaceWord(file, "FILE", New Integer() {1, 4, 1}, New String() {"x", "y", "z"}))
    End Sub

    <Fact>
    Public Sub LoadFile_ReadsUtf8Text()
        Dim box As New Box
        ' Non-ASCII characters show that the file is written and read back as UTF-8 without
        ' change.
        box.LoadFile = NewFile("café 歌")
        Assert.Equal("café 歌", box.Text)
    End Sub

    <Fact>
    Public Sub ToArrayWord_SplitsAFileIntoWords()
        Assert.Equal({"a", "b", "", "c"}, Box.ToArrayWord(NewFile(Lyrics), "file"))
    End Sub

    <Fact>
    Public Sub WordCount_CountsTheEmptyWordOfALineBreak()
        Assert.Equal(4, Box.WordCount(Lyrics, "string"))
    End Sub

    <Fact>
    Public Sub RandomWords_GivesDistinctSortedZeroBasedPositionsOfNonBlankWords()
        ' Three of the three non-blank words leaves no choice, so the result is fixed and skips
        ' the empty position 2.
        Assert.Equal({0, 1, 3}, Box.RandomWords(3, Lyrics, "string"))
        ' The picks are random, so the rules are checked over twenty runs.
        For i As Integer = 1 To 20
            Dim picked() As Integer = Box.RandomWords(2, Lyrics, "string")
            Assert.Equal(2, picked.Distinct().Count())
            Assert.Equal(picked.OrderBy(Function(p) p), picked)
            Assert.Subset(New HashSet(Of Integer) From {0, 1, 3}, New HashSet(Of Integer)(picked))
        Next
        ' Asking for more than the non-blank words is refused, not looped on forever.
        Dim tooMany As Task(Of Integer()) = Task.Run(Function() Box.RandomWords(4, Lyrics, "string"))
        ' The five-second wait means a loop that never ends fails this assertion instead of
        ' stalling the run.
        Assert.True(CType(tooMany, IAsyncResult).AsyncWaitHandle.WaitOne(5000))
        ' A faulted Task wraps the thrown exception, so the check reads InnerException.
        Assert.IsType(Of ArgumentOutOfRangeException)(tooMany.Exception.InnerException)
    End Sub

    <Fact>
    Public Sub ATypedKey_IsThrownAway_WhileTextSetInCodeStays()
        Dim box As New Box With {.Text = "abc"}
        Dim form As New Form
        form.Controls.Add(box)
        ' Showing the form creates the handle that the messages below are sent to.
        form.Show()
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' &H102 is the Windows WM_CHAR message, which raises KeyPress, whose handler throws the
        ' character away.
        wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H102, New IntPtr(AscW("x"c)), IntPtr.Zero)})
        Assert.Equal("abc", box.Text)
        ' Delete raises no KeyPress.
        box.Select(0, 1)
        ' &H100 is WM_KEYDOWN, and with the first character selected only the box's ReadOnly
        ' setting keeps it.
        wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H100, New IntPtr(Keys.Delete), IntPtr.Zero)})
        Assert.Equal("abc", box.Text)
        form.Dispose()
    End Sub
End Class
