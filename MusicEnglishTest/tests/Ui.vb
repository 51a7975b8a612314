Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the forms as the program does, in a temporary working directory that holds
''' data\musiclist.xml and data\lyris, and answers their message boxes.
''' </summary>
Public MustInherit Class Ui
    Implements IDisposable

    Private ReadOnly oldDirectory As String = Environment.CurrentDirectory
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Protected Sub New()
        Directory.CreateDirectory(Path.Combine(Folder, "data", "lyris"))
        Environment.CurrentDirectory = Folder
    End Sub

    ''' <summary>Writes data\musiclist.xml with one row per title and each row's lyrics file.</summary>
    Protected Sub Catalogue(ByVal ParamArray titles() As String)
        Dim xml As String = "<NewDataSet>"
        For Each title As String In titles
            xml &= "<music><name>" & title & "</name><author>by " & title & "</author><musicpath>" & title &
                   ".mp3</musicpath><lyrispath>data\lyris\" & title & ".txt</lyrispath><imagepath>" & title &
                   ".png</imagepath></music>"
            File.WriteAllText(Path.Combine(Folder, "data", "lyris", title & ".txt"), title & " lyrics")
        Next
        File.WriteAllText(Path.Combine(Folder, "data", "musiclist.xml"), xml & "</NewDataSet>")
    End Sub

    ''' <summary>The rows of data\musiclist.xml as the program reads them.</summary>
    Protected Function Rows() As DataRowCollection
        Dim ds As New DataSet
        ds.ReadXml("data\musiclist.xml")
        Return ds.Tables(0).Rows
    End Function

    Protected Function NewFile(ByVal name As String) As String
        Dim file As String = Path.Combine(Folder, name)
        IO.File.WriteAllText(file, name)
        Return file
    End Function

    Protected Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
    End Function

    ''' <summary>Types text into a box as keys do, through its window procedure.</summary>
    Protected Shared Sub Type(ByVal box As TextBox, ByVal text As String)
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c As Char In text
            wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers each message box with answer, keeping its text (Mono's
    ''' message box holds it in msgbox_text), and hands each other window that opens to handle.
    ''' </summary>
    Protected Shared Function Run(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.Yes,
                                  Optional ByVal handle As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim failure As Exception = Nothing
        Dim seen As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Visible And Not seen.Contains(o)).ToList()
                                       seen.Add(f)
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                           f.DialogResult = answer
                                       Else
                                           Try
                                               handle(f)
                                           Catch ex As Exception
                                               failure = ex
                                               f.Close()
                                           End Try
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw failure
        Return texts
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Environment.CurrentDirectory = oldDirectory
        Directory.Delete(Folder, True)
    End Sub
End Class
