Imports Box = ReadOnlyTextBox.ReadOnlyTextBox

''' <summary>
''' Loads the UTF-8 text file named on the command line into a ReadOnlyTextBox, prints what the
''' library's members give for it, and shows the box so that typing into it can be tried.
''' </summary>
Module Example
    Sub Main(ByVal args() As String)
        Dim file As String = args(0)
        Dim textBox As New Box With {.Multiline = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
        textBox.LoadFile = file
        Console.WriteLine("LoadFile: " & textBox.Text)
        Console.WriteLine("FindWord(1): " & textBox.FindWord(1))
        Console.WriteLine("FindWord({1, 2}): " & String.Join(" | ", textBox.FindWord(New Integer() {1, 2})))
        Console.WriteLine("WordCount: " & Box.WordCount(file, "file"))
        Console.WriteLine("ToArrayWord: " & String.Join(" | ", Box.ToArrayWord(textBox.Text, "string")))
        Console.WriteLine("RandomWords(2): " & String.Join(", ", Box.RandomWords(2, file, "file")))
        Console.WriteLine("ReplaceWord(1, ""Hello""): " & Box.ReplaceWord(file, "file", 1, "Hello"))
        Console.WriteLine("ReplaceWord({1, 2}, {""Hello"", ""World""}): " &
                          Box.ReplaceWord(textBox.Text, "string", New Integer() {1, 2}, New String() {"Hello", "World"}))

        Dim form As New Form With {.Text = "ReadOnlyTextBox"}
        form.Controls.Add(textBox)
        Application.Run(form)
    End Sub
End Module
