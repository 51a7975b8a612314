''' <summary>The rules of the add dialog, frmAdd.</summary>
Public Class AddTests
    Inherits Ui

    <Fact>
    Public Sub TheLyricsChoice_EnablesEitherTheTextBoxOrTheLyricsFile()
        ' Catalogue writes a one-row catalogue titled Hello, with its lyrics file
        ' data\lyris\Hello.txt.
        Catalogue("Hello")
        Dim add As New frmAdd
        add.Show()
        add.radioSelect.Checked = True
        ' The expected values line up with the text box, the lyrics file box and its browse
        ' button, in that order.
        Assert.Equal({False, True, True}, {add.txtText.Enabled, add.txtLyrisFile.Enabled, add.cmdLyrisBrowse.Enabled})
        add.radioWrite.Checked = True
        Assert.Equal({True, False, False}, {add.txtText.Enabled, add.txtLyrisFile.Enabled, add.cmdLyrisBrowse.Enabled})
    End Sub

    <Fact>
    Public Sub Add_ChecksInTheCodesOrder_AndAddsOnlyWhenAllPass()
        Catalogue("Hello")
        Dim add As New frmAdd
        add.Show()
        add.radioSelect.Checked = True
        add.txtLyrisFile.Text = "missing.txt"
        add.txtTitle.Text = "Hello"
        ' Each press runs under Run, which answers message boxes with Yes, and Single fails unless
        ' exactly one box appears per press.
        Dim click As Func(Of String) = Function() Run(AddressOf add.cmdAdd.PerformClick).Single()
        ' The music and image paths are empty here too, so the lyrics file is checked first.
        Assert.Equal("Not exist lyris file.", click())
        add.txtLyrisFile.Text = NewFile("words.txt")
        Assert.Equal("Not exist music file.", click())
        add.txtPath.Text = NewFile("new.mp3")
        Assert.Equal("Not exist image file.", click())
        add.txtImage.Text = NewFile("new.png")
        ' All three files now exist, so only the title Hello, already in the catalogue, refuses
        ' the add, and the unchanged row count shows nothing was written.
        Assert.Equal("Exist music.", click())
        Assert.Equal(1, Rows().Count)
        add.txtTitle.Text = "New"
        Assert.Equal("Add to list successful.", click())
        ' Row 1 is the added row after Hello, and its lyrics path is the chosen file's path as
        ' typed.
        Assert.Equal(add.txtLyrisFile.Text, Rows()(1)("lyrispath"))
    End Sub

    <Fact>
    Public Sub Add_WithTypedLyrics_ForAnExistingSongsLyricsFile_IsRefused_AndKeepsThem()
        Catalogue("Hello")
        Dim add As New frmAdd
        add.Show()
        add.radioWrite.Checked = True
        add.txtText.Text = "new words"
        add.txtPath.Text = NewFile("new.mp3")
        add.txtImage.Text = NewFile("new.png")
        ' "Hel lo" is not a catalogue title, yet it is refused like Hello.
        For Each title As String In {"Hello", "Hel lo"}
            add.txtTitle.Text = title
            Assert.Equal({"Exist music."}, Run(AddressOf add.cmdAdd.PerformClick))
        Next
        ' Hello.txt still holds what Catalogue wrote, so neither refused add overwrote it.
        Assert.Equal("Hello lyrics", IO.File.ReadAllText(IO.Path.Combine(Folder, "data", "lyris", "Hello.txt")))
        Assert.Equal(1, Rows().Count)
    End Sub

    <Fact>
    Public Sub Add_ToACatalogueWithoutTheExpectedColumns_SaysItFailed()
        ' The only row has just a name, without the author and path columns the add fills, and the
        ' failure comes back as a message box rather than an exception out of the click.
        IO.File.WriteAllText(IO.Path.Combine(Folder, "data", "musiclist.xml"), "<NewDataSet><music><name>Hello</name></music></NewDataSet>")
        Dim add As New frmAdd
        add.Show()
        add.radioSelect.Checked = True
        add.txtLyrisFile.Text = NewFile("words.txt")
        add.txtPath.Text = NewFile("new.mp3")
        add.txtImage.Text = NewFile("new.png")
        add.txtTitle.Text = "New"
        Assert.Equal({"Error to add to list."}, Run(AddressOf add.cmdAdd.PerformClick))
    End Sub
End Class
