''' <summary>
''' One test a job, each on a new Form1 shown as the program shows it, driven through its own
''' controls and events.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New Form1()
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>Captions of the message boxes shown, in order.</summary>
    Private ReadOnly shown As New List(Of String)

    Public Sub New()
        Directory.CreateDirectory(folder)
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub

    Private Function NewFile(name As String, size As Integer) As String
        Dim filePath = Path.Combine(folder, name)
        File.WriteAllText(filePath, New String("a"c, size))
        Return filePath
    End Function

    ''' <summary>Raises a drop of the paths on the "Files overview" list, as Windows Forms does.</summary>
    Private Sub Drop(ParamArray paths As String())
        Dim args As New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.ListBox3, {args})
        Assert.Equal(DragDropEffects.Copy, args.Effect)
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.ListBox3, {args})
    End Sub

    ''' <summary>
    ''' Clicks Button2. A timer, which ticks while the run yields or a message box is open, closes
    ''' each message box (keeping its caption) and does duringRun on its first tick.
    ''' </summary>
    Private Sub ClickDestroy(Optional duringRun As Action = Nothing)
        Using timer As New Timer With {.Interval = 10}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot form).ToList()
                        shown.Add(box.Text)
                        box.Close()
                    Next
                    duringRun?.Invoke()
                    duringRun = Nothing
                End Sub
            timer.Start()
            form.Button2.PerformClick()
        End Using
    End Sub

    ''' <summary>Both lists hold the paths, and the total bar has one step a queued file.</summary>
    Private Sub AssertQueued(ParamArray paths As String())
        Assert.Equal(paths, form.ListBox3.Items.Cast(Of String))
        Assert.Equal(paths, form.ListBox2.Items.Cast(Of String))
        Assert.Equal(paths.Length, form.ProgressBar2.Maximum)
    End Sub

    Private Function Log() As String()
        Return form.ListBox1.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub Start_ShowsVersionStatusAndPlaceholderArt()
        Assert.Matches("^version \d+\.\d+\.\d+$", form.Label4.Text)
        Assert.Equal("File 0 of 0", form.ToolStripStatusLabel1.Text)
        Assert.Equal(New Drawing.Size(49, 61), form.PictureBox1.BackgroundImage.Size)
        Assert.NotNull(form.Icon)
    End Sub

    <Fact>
    Public Sub DragDrop_QueuesEachFileOnce()
        Dim a = NewFile("a.txt", 5), b = NewFile("b.txt", 5)
        Drop(a, b, a)
        AssertQueued(a, b)
    End Sub

    <Fact>
    Public Sub RemoveSelected_TakesTheFileOffBothLists()
        Dim a = NewFile("a.txt", 5), b = NewFile("b.txt", 5)
        Drop(a, b)
        form.ListBox3.SelectedIndex = 0
        form.Button3.PerformClick()
        AssertQueued(b)
    End Sub

    <Fact>
    Public Sub Destroy_OverwritesAndDeletesEachFileThenReports()
        Dim big = NewFile("big.bin", 150000), small = NewFile("small.txt", 20)
        ' A dropped folder has no content to overwrite: it is reported as not found and the run goes on.
        Dim subfolder = Directory.CreateDirectory(Path.Combine(folder, "sub")).FullName
        Drop(subfolder, big, small)
        ClickDestroy()
        Assert.True(Directory.Exists(subfolder))
        Assert.Contains(Log(), Function(line) line.EndsWith("File not found : sub"))
        Assert.False(File.Exists(big))
        Assert.False(File.Exists(small))
        Assert.Contains(Log(), Function(line) line.EndsWith("File deleted : big.bin"))
        Assert.Contains(Log(), Function(line) line.EndsWith("File deleted : small.txt"))
        Assert.Equal(2, Log().Count(Function(line) line.EndsWith("File now overwritten with the new generated data.")))
        ' A file under 10000 bytes gets one filler step per byte.
        Assert.Equal(20, form.ProgressBar1.Maximum)
        Assert.Equal({"ScrapIt - Final Report"}, shown)
        Assert.Empty(form.ListBox3.Items)
        Assert.Empty(form.ListBox2.Items)
        Assert.Equal("Add file(s)!", form.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub Cancel_LeavesTheFileUntouched()
        Dim big = NewFile("big.bin", 3000000)
        Drop(big)
        ClickDestroy(Sub() form.Button2.PerformClick())
        Assert.Equal(New String("a"c, 3000000), File.ReadAllText(big))
        Assert.Contains(Log(), Function(line) line.EndsWith("Aborted by user."))
        Assert.Empty(shown)
        Assert.Equal("Destroy files!", form.Button2.Text)
    End Sub

    <Fact>
    Public Sub Destroy_WithNothingQueued_WarnsAndStartsNoRun()
        ClickDestroy()
        Assert.Equal({"ScrapIt - No items to destroy."}, shown)
        Assert.Equal("Destroy!", form.Button2.Text)
        Assert.Empty(Log())
    End Sub

    <Fact>
    Public Sub Log_StampsEachLineAndSelectsTheNewest()
        Drop(NewFile("a.txt", 5))
        ClickDestroy()
        Assert.All(Log(), Sub(line) Assert.Matches("^\d\d:\d\d:\d\d:\d{4} > ", line))
        Assert.Equal(Log().Length - 1, form.ListBox1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Resize_KeepsTheMinimumWidth()
        form.Width = 300
        Application.DoEvents()
        Assert.Equal(419, form.Width)
    End Sub
End Class
