Imports System.IO

''' <summary>The jobs of the main window, frmList, each from the started program.</summary>
Public Class ListTests
    Inherits Ui

    ''' <summary>
    ''' The window reads the catalogue when it is created and shown, so each test calls Catalogue
    ''' before Start.
    ''' </summary>
    Private Shared Function Start() As frmList
        Dim list As New frmList
        list.Show()
        Return list
    End Function

    <Fact>
    Public Sub Start_ListsTheTitlesSorted()
        ' The titles are written out of order, so the sorted list shows the window sorts them and
        ' does not keep the file's order.
        Catalogue("Yesterday", "Hello", "Imagine")
        Assert.Equal({"Hello", "Imagine", "Yesterday"}, Items(Start().listMusic))
    End Sub

    <Fact>
    Public Sub Select_FillsTheFieldsAndLyrics_AndTheImageOnlyWhenItsFileExists()
        Catalogue("Hello", "Imagine")
        ' Only Imagine.png exists in the working folder, so Hello's image box stays empty although
        ' its row names Hello.png.
        NewFile("Imagine.png")
        Dim list As frmList = Start()
        ' Setting SelectedItem raises the selection change as a click would, and that fills the
        ' boxes.
        list.listMusic.SelectedItem = "Hello"
        ' The lyrics box holds the content of data\lyris\Hello.txt, not its path.
        Assert.Equal({"Hello", "by Hello", "Hello.mp3", "", "Hello lyrics"},
                     {list.txtTitle.Text, list.txtAuthor.Text, list.txtPath.Text, list.txtImage.Text, list.txtText.Text})
        list.listMusic.SelectedItem = "Imagine"
        Assert.Equal({"Imagine", "Imagine.png", "Imagine lyrics"}, {list.txtTitle.Text, list.txtImage.Text, list.txtText.Text})
    End Sub

    <Fact>
    Public Sub Save_AnsweredYes_WritesTheRowItsLyricsAndTheCatalogue()
        Catalogue("Hello", "Imagine")
        Dim list As frmList = Start()
        list.listMusic.SelectedItem = "Imagine"
        list.txtTitle.Text = "Zebra"
        list.txtAuthor.Text = "Me"
        list.txtPath.Text = "z.mp3"
        list.txtImage.Text = "z.png"
        ' Type sends the characters through the window procedure at the caret, which sits at the
        ' start, so "New " ends up in front of the loaded lyrics.
        Type(list.txtText, "New ")
        Assert.Equal({"SAVE: Are you sure?"}, Run(AddressOf list.cmdSave.PerformClick))
        ' The lyrics path still names Imagine.txt after the title became Zebra, so the lyrics file
        ' is rewritten in place and not renamed.
        Assert.Equal({"Zebra", "Me", "z.mp3", "data\lyris\Imagine.txt", "z.png"}, Rows()(1).ItemArray)
        Assert.Equal("New Imagine lyrics", File.ReadAllText(Path.Combine(Folder, "data", "lyris", "Imagine.txt")))
        ' The list reloads after the save and sorts Zebra after Hello.
        Assert.Equal({"Hello", "Zebra"}, Items(list.listMusic))
    End Sub

    <Fact>
    Public Sub SaveAndDelete_AnsweredNo_LeaveTheCatalogue()
        Catalogue("Hello", "Imagine")
        ' The catalogue text is kept so that the file can be compared exactly after both refusals.
        Dim before As String = File.ReadAllText(Path.Combine(Folder, "data", "musiclist.xml"))
        Dim list As frmList = Start()
        list.listMusic.SelectedItem = "Imagine"
        list.txtTitle.Text = "Zebra"
        ' Answering No must leave the edited title unwritten.
        Run(AddressOf list.cmdSave.PerformClick, DialogResult.No)
        Run(AddressOf list.cmdDelete.PerformClick, DialogResult.No)
        Assert.Equal(before, File.ReadAllText(Path.Combine(Folder, "data", "musiclist.xml")))
        Assert.Equal({"Hello", "Imagine"}, Items(list.listMusic))
    End Sub

    <Fact>
    Public Sub SaveAndDelete_AnsweredYes_WithNothingSelected_ChangeNoRow()
        Catalogue("Hello", "Imagine")
        Dim list As frmList = Start()
        ' Nothing is selected, and both confirmations are answered Yes by default.
        Run(AddressOf list.cmdSave.PerformClick)
        Run(AddressOf list.cmdDelete.PerformClick)
        Assert.Equal({"Hello", "Imagine"}, Rows().Cast(Of DataRow).Select(Function(r) r("name")))
        Assert.Equal({"Hello", "Imagine"}, Items(list.listMusic))
    End Sub

    <Fact>
    Public Sub Delete_AnsweredYes_RemovesTheSelectedRow()
        Catalogue("Hello", "Imagine")
        Dim list As frmList = Start()
        list.listMusic.SelectedItem = "Hello"
        Assert.Equal({"DELETE: Are you sure?"}, Run(AddressOf list.cmdDelete.PerformClick))
        Assert.Equal({"Imagine"}, Items(list.listMusic))
        Assert.Equal({"Imagine"}, Rows().Cast(Of DataRow).Select(Function(r) r("name")))
    End Sub

    <Fact>
    Public Sub Delete_OfTheLastRow_IsRefused()
        Catalogue("Hello")
        Dim list As frmList = Start()
        list.listMusic.SelectedItem = "Hello"
        ' The refusal is the only message box, so no confirmation is asked for the last row.
        Assert.Equal({"Cannot delete last index."}, Run(AddressOf list.cmdDelete.PerformClick))
        Assert.Equal(1, Rows().Count)
        Assert.Equal({"Hello"}, Items(list.listMusic))
    End Sub

    <Fact>
    Public Sub Refresh_ReloadsTheCatalogue_EachTitleOnce()
        Catalogue("Hello")
        Dim list As frmList = Start()
        ' The file is rewritten after the window has read it, so the list still shows only Hello
        ' until Refresh.
        Catalogue("Hello", "Imagine")
        list.cmdRefresh.PerformClick()
        ' Pressing Refresh twice would show each title twice if a reload added to the list without
        ' clearing it.
        list.cmdRefresh.PerformClick()
        Assert.Equal({"Hello", "Imagine"}, Items(list.listMusic))
    End Sub

    <Fact>
    Public Sub Add_WithWrittenLyrics_AddsTheRow_AndTheListReloads()
        Catalogue("Hello")
        Dim list As frmList = Start()
        Dim music As String = NewFile("new.mp3")
        Dim image As String = NewFile("new.png")
        Dim caption As String = Nothing
        Dim texts As List(Of String) = Nothing
        ' Run hands the dialog that Add opens to the handler, which fills it, presses its Add
        ' under a nested Run that answers the message box, and closes it; an exception in the
        ' handler closes the dialog and is thrown again after the click.
        Run(AddressOf list.cmdAdd.PerformClick, handle:=Sub(f)
                                                             Dim add As frmAdd = DirectCast(f, frmAdd)
                                                             caption = add.Text
                                                             add.txtTitle.Text = "My Song"
                                                             add.txtAuthor.Text = "Me"
                                                             add.txtPath.Text = music
                                                             add.txtImage.Text = image
                                                             ' No radio button is set here, and the typed lyrics
                                                             ' are saved, so typing lyrics is the dialog's
                                                             ' starting choice.
                                                             Type(add.txtText, "la la")
                                                             texts = Run(AddressOf add.cmdAdd.PerformClick)
                                                             add.cmdExit.PerformClick()
                                                         End Sub)
        Assert.Equal("Add Item to List", caption)
        Assert.Equal({"Add to list successful."}, texts)
        Assert.Equal({"Hello", "My Song"}, Items(list.listMusic))
        ' The lyrics file name is the title with its space dropped, under data\lyris, while the
        ' music and image keep the full paths given.
        Assert.Equal({"My Song", "Me", music, "data\lyris\MySong.txt", image}, Rows()(1).ItemArray)
        Assert.Equal("la la", File.ReadAllText(Path.Combine(Folder, "data", "lyris", "MySong.txt")))
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheProgram()
        Catalogue("Hello")
        Dim list As frmList = Start()
        list.cmdExit.PerformClick()
        ' Exit disposes of the main window itself.
        Assert.True(list.IsDisposed)
    End Sub
End Class
