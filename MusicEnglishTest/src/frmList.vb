''' <summary>
''' Lets the user browse, edit, add and delete songs kept in an XML song list, read into a DataSet
''' whose first table holds one row per song with name, author, musicpath, imagepath and lyrispath
''' columns. Loading and Refresh read the file and fill the list box with the names. Choosing a name
''' copies that row's fields into the text boxes and loads its lyrics. Save and Delete find the row
''' by matching the selected name, write the whole DataSet back to the same relative path, then
''' trigger Refresh so the list is rebuilt from disk. Adding is handed to a separate modal form,
''' after which the list is reloaded the same way.
''' </summary>
Public Class frmList
    Dim dsMusicList As DataSet
    Dim strMusicName As String = ""
    Dim intViTriMusic As String = 0
    Dim strMusicPath As String = ""
    Dim strLyrisPath As String = ""

    ''' <summary>
    ''' ReadXml infers the tables from the file; a relative path such as data\musiclist.xml is
    ''' resolved against the current working directory, not the program's folder.
    ''' </summary>
    Private Function GetMusicList(ByVal MusicListPath As String) As DataSet
        Dim ds As New DataSet()
        ds.ReadXml(MusicListPath)
        Return ds
    End Function

    Private Sub FillMusicList(ByVal dsMusic As DataSet)
        Dim row As DataRow
        ' Only the first table is read, and each item added is the row's name value in file order.
        For Each row In dsMusic.Tables(0).Rows
            listMusic.Items.Add(row("name"))
        Next
    End Sub

    Private Sub frmList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dsMusicList = GetMusicList("data\musiclist.xml")
        FillMusicList(dsMusicList)
    End Sub

    Private Sub listMusic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listMusic.SelectedIndexChanged
        Try
            Dim row As DataRow
            ' strMusicName holds the last name shown, so reselecting the same song does not reload
            ' it; when nothing is selected, SelectedItem is Nothing, the call throws, and the
            ' empty Catch leaves the fields unchanged.
            If Not listMusic.SelectedItem.ToString.Equals(strMusicName) Then
                strMusicName = listMusic.SelectedItem.ToString
                Dim strMusicAuthor As String = ""
                For Each row In dsMusicList.Tables(0).Rows
                    ' The first row whose name matches wins, and Exit For stops the search, so a
                    ' later row with the same name is never shown.
                    If strMusicName.Equals(row("name")) Then
                        strMusicAuthor = row("author")
                        strMusicPath = row("musicpath")
                        strLyrisPath = row("lyrispath")
                        ' A blank path or one naming no existing file is shown as an empty image
                        ' box.
                        If Not IO.File.Exists(row("imagepath")) Or row("imagepath").ToString.Trim = "" Then
                            txtImage.Text = ""
                        Else
                            txtImage.Text = row("imagepath")
                        End If
                        Exit For
                    End If
                Next
                txtTitle.Text = strMusicName
                txtAuthor.Text = strMusicAuthor
                txtPath.Text = strMusicPath
                ' Cleared first, so a lyrics file that can't be read leaves the box empty, not
                ' holding the last song's lyrics for a later Save to write here.
                txtText.Text = ""
                txtText.LoadFile = strLyrisPath
            End If
        Catch
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdPathBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathBrowse.Click
        Dim oFD As New OpenFileDialog
        oFD.Filter = "MP3 files (*.mp3)|*.mp3"
        oFD.RestoreDirectory = True
        If oFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtPath.Text = oFD.FileName
        End If
        oFD.Dispose()
    End Sub

    Private Sub cmdImageBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImageBrowse.Click
        Dim oFD As New OpenFileDialog
        oFD.Filter = "JPEG Files (*.jpg)|*.jpg|PNG Files (*.png)|*.png|GIF Files (*.gif)|*.gif|All Image Files (*.jpg;*.png;*.gif)|*.jpg;*.png;*.gif"
        oFD.RestoreDirectory = True
        If oFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtImage.Text = oFD.FileName
        End If
        oFD.Dispose()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        listMusic.Items.Clear()
        dsMusicList = GetMusicList("data\musiclist.xml")
        FillMusicList(dsMusicList)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        ' Deletion is refused while only one row remains, so the table is never emptied; with
        ' exactly 1 row, Count is 1 and the error message is shown instead.
        If dsMusicList.Tables(0).Rows.Count > 1 Then
            If MessageBox.Show("DELETE: Are you sure?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                For Each row As DataRow In dsMusicList.Tables(0).Rows
                    ' Exit For stops after the first match, so the loop does not go on over a
                    ' collection that was just changed.
                    If row("name").Equals(listMusic.SelectedItem) Then
                        row.Delete()
                        Exit For
                    End If
                Next
                Try
                    dsMusicList.WriteXml("data\musiclist.xml")
                Catch
                    MessageBox.Show("Error to write file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
                ' Reloading from the written file keeps the list box and the DataSet in step with
                ' what is on disk.
                cmdRefresh.PerformClick()
            End If
        Else
            MessageBox.Show("Cannot delete last index.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If MessageBox.Show("SAVE: Are you sure?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            For Each row As DataRow In dsMusicList.Tables(0).Rows
                ' The row is found by the old name before the next line overwrites it, which is
                ' how a rename through txtTitle reaches the right row.
                If row("name").Equals(listMusic.SelectedItem) Then
                    row("name") = txtTitle.Text.Trim()
                    row("author") = txtAuthor.Text.Trim()
                    row("musicpath") = txtPath.Text.Trim()
                    row("imagepath") = txtImage.Text.Trim()
                    row.AcceptChanges()
                    Try
                        ' Lyrics are written as UTF-8 to the row's stored lyrispath, which Save
                        ' never changes; a failure here is reported, but the XML is still written
                        ' below.
                        IO.File.WriteAllText(row("lyrispath"), txtText.Text, System.Text.Encoding.UTF8)
                    Catch
                        MessageBox.Show("Error to write lyris file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    Exit For
                End If
            Next
            Try
                dsMusicList.WriteXml("data\musiclist.xml")
            Catch
                MessageBox.Show("Error to write file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            cmdRefresh.PerformClick()
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' The add form is shown modally, so the refresh runs only after it closes and shows
        ' whatever it saved to the list file.
        Dim fa As New frmAdd
        fa.ShowDialog()
        fa.Dispose()
        cmdRefresh.PerformClick()
    End Sub

End Class
