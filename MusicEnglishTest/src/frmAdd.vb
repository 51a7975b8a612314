' Adds one song to the list kept in data\musiclist.xml, using a title, author, MP3 path, image
' path and lyrics that are either typed or taken from an existing .txt file. The browse buttons
' fill the path boxes through file dialogs, and the two radio buttons switch which lyrics input is
' enabled. On Add, the form checks that the files exist, reloads the list from disk, refuses
' duplicates and appends a row. It then writes any typed lyrics and rewrites the whole XML file.
' The relative data paths resolve against the process's current directory.
Imports System.IO
Public Class frmAdd
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reassigned from disk on each Add, so a row left in memory by a failed save does not carry
    ''' into the next attempt.
    ''' </summary>
    Dim dsMusicList As DataSet

    ''' <summary>
    ''' ReadXml infers the tables and columns from the file. A missing or unreadable file throws
    ''' here, and the error reaches the outer Catch of cmdAdd_Click.
    ''' </summary>
    Private Function GetMusicList(ByVal MusicListPath As String) As DataSet
        Dim ds As New DataSet
        ds.ReadXml(MusicListPath)
        Return ds
    End Function

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub radioWrite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioWrite.CheckedChanged
        txtText.Enabled = True
        txtLyrisFile.Enabled = False
        cmdLyrisBrowse.Enabled = False
    End Sub

    Private Sub radioSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioSelect.CheckedChanged
        txtText.Enabled = False
        txtLyrisFile.Enabled = True
        cmdLyrisBrowse.Enabled = True
    End Sub

    Private Sub cmdMusicBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMusicBrowse.Click
        Dim dlg As New OpenFileDialog()
        dlg.Filter = "MP3 files (*.mp3)|*.mp3"
        dlg.RestoreDirectory = True
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPath.Text = dlg.FileName
        End If
        ' The dialog is disposed after each use; a new one is built on the next click.
        dlg.Dispose()
    End Sub

    Private Sub cmdImageBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImageBrowse.Click
        Dim dlgImage As New OpenFileDialog()
        dlgImage.Filter = "JPEG Files (*.jpg)|*.jpg|" & _
                          "PNG Files (*.png)|*.png|" & _
                          "GIF Files (*.gif)|*.gif|" & _
                          "All Image Files (*.jpg;*.png;*.gif)|*.jpg;*.png;*.gif"
        dlgImage.RestoreDirectory = True
        If dlgImage.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtImage.Text = dlgImage.FileName
        End If
        ' This runs even when the dialog is cancelled, so the preview shows whatever path is
        ' already in txtImage, or nothing if the box is empty.
        imageMusic.ImageLocation = txtImage.Text
        dlgImage.Dispose()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim drMusicDetail As DataRow
            Dim sTitle, sAuthor, sMusicPath, sImagePath As String
            sTitle = txtTitle.Text.Trim()
            sAuthor = txtAuthor.Text.Trim()
            sMusicPath = txtPath.Text.Trim()
            sImagePath = txtImage.Text.Trim()

            ' If neither radio button is checked, this stays empty. The row then stores an empty
            ' lyrispath, and no lyrics file is checked or written.
            Dim sLyrisPath As String = ""
            'Check lyris
            If radioWrite.Checked Then
                ' Spaces are removed: "My Song" and "MySong" both give data\lyris\MySong.txt, so
                ' the duplicate check refuses the second. The file is written only once the checks
                ' below pass and the new row is made.
                sLyrisPath = "data\lyris\" & sTitle.Replace(" ", "") & ".txt"

            ElseIf radioSelect.Checked Then
                sLyrisPath = txtLyrisFile.Text.Trim()
                If Not IO.File.Exists(sLyrisPath) Then
                    MessageBox.Show("Not exist lyris file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            End If

            'Check exist musicpath
            If Not IO.File.Exists(sMusicPath) Then
                ' File.Exists returns False for an empty path, so a blank music box is refused
                ' here. The image check below works the same way.
                MessageBox.Show("Not exist music file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            'Check exist imagepath
            If Not IO.File.Exists(sImagePath) Then
                MessageBox.Show("Not exist image file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            'Check exist
            dsMusicList = GetMusicList("data\musiclist.xml")
            ' Only the first table of the loaded DataSet holds the songs.
            For Each drMusic As DataRow In dsMusicList.Tables(0).Rows
                ' Equals is case-sensitive, so "Hello" and "hello" are both accepted. Typed lyrics
                ' may not go to a lyrics file that a song already has.
                If sTitle.Equals(drMusic("name")) Or (radioWrite.Checked And sLyrisPath.Equals(drMusic("lyrispath").ToString, StringComparison.OrdinalIgnoreCase)) Then
                    MessageBox.Show("Exist music.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            Next

            ' The table needs the name, author, musicpath, lyrispath and imagepath columns, read
            ' from musiclist.xml. If one is missing, the error goes to the outer Catch, which
            ' says that the add failed.
            drMusicDetail = dsMusicList.Tables(0).NewRow()
            drMusicDetail("name") = sTitle
            drMusicDetail("author") = sAuthor
            drMusicDetail("musicpath") = sMusicPath
            drMusicDetail("lyrispath") = sLyrisPath
            drMusicDetail("imagepath") = sImagePath

            ' The row is added only in memory. If writing the lyrics fails just below, the method
            ' returns before WriteXml, so musiclist.xml on disk is unchanged.
            dsMusicList.Tables(0).Rows.Add(drMusicDetail)
            If radioWrite.Checked Then
                Try
                    ' WriteAllText overwrites any existing file. It throws if data\lyris does not
                    ' exist, and that case shows the lyrics error.
                    IO.File.WriteAllText(sLyrisPath, txtText.Text, System.Text.Encoding.UTF8)
                Catch ex As Exception
                    MessageBox.Show("Error to write lyris file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End Try
            End If
            Try
                ' This rewrites the whole list, including the new row. If it fails, a lyrics file
                ' written just above stays on disk without a matching entry.
                dsMusicList.WriteXml("data\musiclist.xml")
            Catch ex As Exception
                MessageBox.Show("Error to write file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try
            MessageBox.Show("Add to list successful.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        Catch ex As Exception
            ' This catches errors not handled above, such as a missing musiclist.xml or a missing
            ' column.
            MessageBox.Show("Error to add to list.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdLyrisBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLyrisBrowse.Click
        Dim dlgLyris As New OpenFileDialog()
        dlgLyris.Filter = "Text files (*.txt)|*.txt"
        dlgLyris.RestoreDirectory = True
        If dlgLyris.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen path is only displayed here; cmdAdd_Click checks again that it exists.
            txtLyrisFile.Text = dlgLyris.FileName
        End If
        dlgLyris.Dispose()
    End Sub
End Class
