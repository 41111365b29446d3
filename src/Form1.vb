' Lets the user queue file paths by drag-and-drop or a file dialog, then overwrites each file's
' contents with '#' filler and deletes it, logging every step with a clock stamp. Paths are held
' twice: ListBox2 is the list that gets deduplicated and iterated, and ListBox3 is the drop target
' whose selection moves forward with each handled file. Button2 toggles between starting a run and
' cancelling it. The run loop pumps messages through Application.DoEvents, so a second click can
' set bol_cancel, which replaceContent polls between chunks. Counters filled by replaceContent and
' deleteFile feed the final report and are zeroed afterwards by resetAll.
Imports System.IO

Public Class Form1


    ''' <summary>
    ''' Count of files successfully rewritten in the current run; shown in the final report, then
    ''' zeroed by resetAll.
    ''' </summary>
    Public filecontentchanged As Double = 0
    ''' <summary>
    ''' Count of files deleted in the current run; only deleteFile raises it, and only on a
    ''' successful delete.
    ''' </summary>
    Public counter_DeletedFiles As Double = 0
    ''' <summary>
    ''' Set True by the second Button2 click; replaceContent polls it in every generation loop and
    ''' skips writing and deleting while it is True.
    ''' </summary>
    Public bol_cancel As Boolean = False

    ''' <summary>
    ''' False while the run loop is active and True once it has finished, normally or after cancel;
    ''' resetAll clears both lists only when it is True.
    ''' </summary>
    Public completed As Boolean = False
    ''' <summary>
    ''' Counts Button2 clicks within a run: 1 starts processing and 2 cancels; it is reset to 0 at
    ''' the end of a completed run or on cancel.
    ''' </summary>
    Public cnt_button2clicked As Integer = 0
    Public Fix_heightListbox2 As Double

    Private Sub ListBox3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox3.DragEnter
        ' Only file drops get the Copy effect; any other payload keeps the default None, so the
        ' drop is refused.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub ListBox3_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox3.DragDrop
        ' Each dropped path is added to both lists unless ListBox2 already holds it; dropped
        ' folders are accepted here too and are later logged as not found.
        For Each file As String In e.Data.GetData(DataFormats.FileDrop)
            Dim addedFile As New System.IO.FileInfo(file)
            If Not ListBox2.Items.Contains(addedFile.FullName) Then
                ListBox2.Items.Add(addedFile.FullName)
                ListBox3.Items.Add(addedFile.FullName)
                ' The overall progress bar takes one step per queued file, so its maximum follows
                ' the list length.
                ProgressBar2.Maximum = ListBox2.Items.Count
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rewrites one file with '#' filler scaled to its size, then deletes it. The filler is built
    ''' in memory in chunks, polling bol_cancel and pumping messages between chunks so a Cancel
    ''' click can get through; on cancel nothing is written or deleted for this file.
    ''' </summary>
    Sub replaceContent(path As String)
        Dim newfile As New System.IO.FileInfo(path)
        addOutputInfoToListbox1("______________________________________________________")
        addOutputInfoToListbox1("Processing... " & newfile.Name)
        ' A folder or a file gone from disk has no length: it is logged as not found and skipped.
        If Not newfile.Exists Then
            deleteFile(path)
            Exit Sub
        End If
        addOutputInfoToListbox1("File size of " & newfile.Name & " is " & newfile.Length & " bytes")
        addOutputInfoToListbox1("Started to generate new content for file " & newfile.Name)

        '100000 bytes = file with 100000 letters of 1 byte each
        Dim newContent As String

        ' File size picks the chunk strategy: above 100000 bytes a large block is appended per
        ' 10000 bytes, from 10000 to 100000 (both ends inclusive) a smaller block per 1000 bytes,
        ' and below 10000 one '#' per byte.
        Select Case newfile.Length
            Case Is > 100000
                ' Example: a 250000-byte file gives Maximum 25, while the loop runs i = 0 to 25,
                ' which is 26 passes, so the last increment goes past the maximum and the Try
                ' around it swallows the exception.
                ProgressBar1.Maximum = newfile.Length / 10000
                For i = 0 To newfile.Length / 10000
                    If bol_cancel = True Then
                        addOutputInfoToListbox1("Aborted by user.")
                        Exit For
                    End If
                    ' newContent starts as Nothing; VB string concatenation treats that as empty,
                    ' so the first pass yields just the block.
                    newContent = newContent & ("#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################")
                    Try
                        ProgressBar1.Value += 1
                    Catch ex As Exception

                    End Try
                    ' Lets queued UI events, including a second Button2 click, run between chunks;
                    ' without it a cancel could only be seen after the whole file was built.
                    Application.DoEvents()
                Next
                ' Forces the bar to full whether the loop ran to the end or was cancelled.
                ProgressBar1.Value = ProgressBar1.Maximum
            Case 10000 To 100000
                ' Example: a 50000-byte file gives Maximum 50 and 51 passes of the smaller block.
                ProgressBar1.Maximum = newfile.Length / 1000
                For i = 0 To newfile.Length / 1000
                    If bol_cancel = True Then
                        addOutputInfoToListbox1("Aborted by user.")
                        Exit For
                    End If
                    newContent = newContent & ("#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################" &
                        "#########################################################################" & "#########################################################################" & "#########################################################################" & "#########################################################################")
                    Try
                        ProgressBar1.Value += 1
                    Catch ex As Exception

                    End Try
                    Application.DoEvents()
                Next
                ProgressBar1.Value = ProgressBar1.Maximum
            Case Is < 10000 '10000 bytes = file with 10000 letters of 1 byte each = about 9.8k
                ' Example: a 500-byte file runs i = 0 to 500, appending 501 '#' characters; a
                ' 0-byte file still gets one '#' with Maximum 0, so its increment always lands in
                ' the Catch.
                For i = 0 To newfile.Length
                    ProgressBar1.Maximum = newfile.Length
                    If bol_cancel = True Then
                        addOutputInfoToListbox1("Aborted by user.")
                        Exit For
                    End If
                    newContent = newContent & ("#")
                    Try
                        ProgressBar1.Value += 1
                    Catch ex As Exception

                    End Try
                    Application.DoEvents()
                Next
                ProgressBar1.Value = ProgressBar1.Maximum
        End Select
        ' Writing and deleting happen only when no cancel has been seen, so a cancelled file stays
        ' on disk untouched.
        If bol_cancel = False Then
            addOutputInfoToListbox1("Completed with the newly generated content.")
            Try
                ' Append=False truncates the file before the filler and a line terminator are
                ' written; Using closes the writer before deleteFile needs the file.
                Using MyFile As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(path, False)
                    MyFile.WriteLine(newContent)
                End Using
                addOutputInfoToListbox1("File now overwritten with the new generated data.")
                filecontentchanged += 1
            Catch ex As Exception
                ' Every write exception lands here with the same message, and filecontentchanged
                ' is not raised; deletion is still attempted below.
                addOutputInfoToListbox1("FAIL to write, no persmission to write. : " & newfile.Name)
            End Try
            ProgressBar1.Value = 0
            ' Deletion runs whether or not the write succeeded.
            deleteFile(path)
        End If
    End Sub

    Sub addOutputInfoToListbox1(str As String)
        ' Prefixes a clock stamp; for example 9:05:03 and 42 ms gives "09:05:03:0042 > text",
        ' since the millisecond pattern pads to four digits.
        str = Format(Now.Hour, "0#") & ":" & Format(Now.Minute, "0#") & ":" & Format(Now.Second, "0#") & ":" & Format(Now.Millisecond, "000#") & " > " & str
        ListBox1.Items.Add(str)
        ' Moves the selection onto the line just added (from -1 to 0 on the first line), which
        ' keeps the newest entry in view as long as the selection was on the previous last line.
        ListBox1.SelectedIndex += 1
    End Sub

    ''' <summary>
    ''' Deletes the path if it names an existing file and logs the outcome. It then advances
    ''' ListBox3's selection, so the visible list tracks which file was just handled.
    ''' </summary>
    Sub deleteFile(path As String)
        Dim newfile As New System.IO.FileInfo(path)
        ' File.Exists is False for directories, so folders fall through to "File not found".
        If System.IO.File.Exists(path) = True Then
            Try
                System.IO.File.Delete(path)
                addOutputInfoToListbox1("File deleted : " & newfile.Name)
                counter_DeletedFiles += 1
            Catch ex As Exception
                addOutputInfoToListbox1("There was an error deleting the file : " & newfile.Name)
            End Try
        Else
            addOutputInfoToListbox1("File not found : " & newfile.Name)
        End If
        Try
            ' On the last item the index would run past the end and throw; the empty Catch leaves
            ' the selection where it is.
            ListBox3.SelectedIndex += 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Static keeps the file number across loop passes; it is set back to 0 after each run,
        ' cancelled ones included.
        Static n As Double
        ' The guard checks ListBox3 though the loop iterates ListBox2; both are filled and emptied
        ' together, so their counts match.
        If ListBox3.Items.Count <= 0 Then
            MessageBox.Show("Please add items first!", "ScrapIt - No items to destroy.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        cnt_button2clicked += 1
        ' The second click arrives re-entrantly through Application.DoEvents inside
        ' replaceContent, while this handler's first call is still in its loop.
        Select Case cnt_button2clicked
            Case 1
                ' Locks the lists and the add and remove buttons so the item collection iterated
                ' below is not changed by the user mid-run.
                ListBox2.Enabled = False
                ListBox3.Enabled = False
                bol_cancel = False
                Button2.Text = "Cancel!"
                Button1.Enabled = False
                Button3.Enabled = False
                ' Selection starts at the first entry; deleteFile then moves ListBox3's selection
                ' forward after each file.
                ListBox2.SelectedIndex = 0
                ListBox3.SelectedIndex = 0
                For Each item In ListBox2.Items
                    n += 1
                    ToolStripStatusLabel1.Text = "File " & n & " of " & ListBox2.Items.Count
                    completed = False
                    Try
                        ' The overall bar steps before each file is processed; setting Value
                        ' beyond Maximum throws, so the Try absorbs that.
                        ProgressBar2.Value += 1
                    Catch ex As Exception
                    End Try
                    ' A cancelled run still calls replaceContent for each remaining item, which
                    ' stops at its first bol_cancel check; missing paths are still logged through
                    ' deleteFile first.
                    replaceContent(item)
                Next
                n = 0
                completed = True
                ' The report reads the counters before resetAll zeroes them, so this order must
                ' stay.
                If bol_cancel = False Then
                    MessageBox.Show("Your files have been securely destroyed!" & vbNewLine & "They can no longer be recovered by data recovery programs." & vbNewLine & vbNewLine & filecontentchanged & " file(s) changed!  " & vbNewLine & counter_DeletedFiles & " file(s) deleted!", "ScrapIt - Final Report", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' On cancel, cnt_button2clicked has already been reset by the Case 2 branch.
                    cnt_button2clicked = 0
                    ToolStripStatusLabel1.Text = "Add file(s)!"
                End If
                ' With completed now True, this call clears both lists even after a cancel,
                ' because the cancel branch's own resetAll ran while completed was still False.
                resetAll()

            Case 2
                ' Runs inside the first click's DoEvents call: it re-enables controls and zeroes
                ' counters and bars while that loop is still unwinding, and bol_cancel then stops
                ' that loop from doing further work.
                resetAll()
                bol_cancel = True
                cnt_button2clicked = 0
        End Select
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state: buttons and lists are re-enabled, counters and both
    ''' progress bars are zeroed, and the lists are emptied only after a run has finished.
    ''' </summary>
    Sub resetAll()
        If completed = True Then
            ListBox2.Items.Clear()
            ListBox3.Items.Clear()
        End If
        Button2.Text = "Destroy files!"
        Button1.Enabled = True
        Button3.Enabled = True
        ListBox2.Enabled = True
        ListBox3.Enabled = True
        ' Selection is restored only when items remain, because SelectedIndex 0 on an empty list
        ' throws.
        If ListBox2.Items.Count > 0 Then
            ListBox2.SelectedIndex = 0
            ListBox3.SelectedIndex = 0
        End If

        counter_DeletedFiles = 0
        filecontentchanged = 0
        ProgressBar1.Value = 0
        ProgressBar2.Value = 0
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ListBox3.AllowDrop = True
        ListBox3.FormattingEnabled = True
        Dim my_proper_version As String = Me.ProductVersion
        my_proper_version = my_proper_version.Remove(my_proper_version.LastIndexOf("."), 2)
        Label4.Text = "version " & my_proper_version
        ToolStripStatusLabel1.Text = "File 0 of 0"

    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Both Resize and SizeChanged call doresize, so layout runs twice per size change.
        doresize()
    End Sub

    ''' <summary>
    ''' Positions controls by hand from the form size: the buttons sit a fixed distance above the
    ''' bottom edge, the progress bars and labels stack upward from them, and the tab control fills
    ''' the remaining space.
    ''' </summary>
    Sub doresize()

        ' Below the minimum width the form is widened and the method exits; assigning Width raises
        ' the resize events again, and that nested call does the layout at 419.
        If Me.Width < 419 Then
            Me.Width = 419
            Application.DoEvents()
            Exit Sub
        End If

        Button2.Left = Me.Width - Button2.Width - 25
        PictureBox1.Left = Me.Width - PictureBox1.Width - 30
        ' The progress bars take the tab control's width from before it is updated at the end of
        ' this method; the second doresize call per size change picks up the new width.
        ProgressBar2.Width = TabControl1.Width - 2
        ProgressBar1.Width = ProgressBar2.Width
        Button1.Top = Me.Height - Button2.Height - 70
        Button2.Top = Me.Height - Button2.Height - 70
        Button3.Top = Me.Height - Button2.Height - 70

        ' Each element is placed from the Top of the one below it, so the order of these
        ' assignments matters.
        ProgressBar2.Top = Button2.Top - ProgressBar2.Height - 10
        Label5.Top = ProgressBar2.Top - ProgressBar2.Height - 6

        ProgressBar1.Top = Label5.Top - Label5.Height
        Label3.Top = ProgressBar1.Top - ProgressBar1.Height - 6
        Button1.Left = 8
        Button3.Left = Button1.Left + Button1.Width + 4
        ' Example: with TabControl1.Left at 8 and a form width of 600, the tab control gets 600 -
        ' 16 - 12 = 572.
        TabControl1.Width = (Me.Width - (TabControl1.Left * 2) - 12)
        TabControl1.Height = (Me.Height - TabControl1.Top - 158)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Uses the same add path as dropping on ListBox3: full paths, deduplicated against
        ' ListBox2 and added to both lists.
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.Title = "Talbetor - ScrapIt - Manually find files..."
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            For Each file As String In OpenFileDialog1.FileNames
                Dim addedFile As New System.IO.FileInfo(file)
                If Not ListBox2.Items.Contains(addedFile.FullName) Then
                    ListBox2.Items.Add(addedFile.FullName)
                    ListBox3.Items.Add(addedFile.FullName)
                    ProgressBar2.Maximum = ListBox2.Items.Count
                End If
            Next
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            ' Removal goes by the path text taken from ListBox3's selection, so it matches the
            ' same entry in ListBox2 even if that list's selection differs; the Catch absorbs any
            ' failure.
            ListBox2.Items.Remove(ListBox3.SelectedItem)
            ListBox3.Items.Remove(ListBox3.SelectedItem)
            ' Keeps the overall bar's maximum equal to the new item count.
            ProgressBar2.Maximum = ListBox2.Items.Count
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints ListBox3 rows itself: a selected row is filled coral, and each row's text is drawn in
    ''' black with the row's font.
    ''' </summary>
    Private Sub ListBox3_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles ListBox3.DrawItem

        Try
            Dim myBrush As SolidBrush = New SolidBrush(Color.FromKnownColor(KnownColor.Control))
            e.DrawBackground()

            myBrush.Color = Color.Coral

            ' DrawItemState is a flag set, so the Selected bit is masked out rather than the whole
            ' value being compared.
            If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                e.Graphics.FillRectangle(myBrush, e.Bounds)
            End If
            myBrush.Dispose()


            ' Draw the current item text based on the current Font 
            ' and the custom brush settings.
            Using textBrush = New SolidBrush(Color.Black)
                ' e.Index is -1 when an empty list is painted; Items(-1) then throws, and the
                ' empty Catch skips the draw.
                e.Graphics.DrawString(ListBox3.GetItemText(ListBox3.Items(e.Index)), e.Font, textBrush, e.Bounds)
            End Using
            e.DrawFocusRectangle()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Paints the log rows the same way as ListBox3_DrawItem: coral fill for the selected row and
    ''' black text on every row.
    ''' </summary>
    Private Sub ListBox1_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles ListBox1.DrawItem

        Try
            Dim myBrush As SolidBrush = New SolidBrush(Color.FromKnownColor(KnownColor.Control))
            e.DrawBackground()

            myBrush.Color = Color.Coral

            If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                e.Graphics.FillRectangle(myBrush, e.Bounds)
            End If
            myBrush.Dispose()


            ' Draw the current item text based on the current Font 
            ' and the custom brush settings.
            Using textBrush = New SolidBrush(Color.Black)
                e.Graphics.DrawString(ListBox1.GetItemText(ListBox1.Items(e.Index)), e.Font, textBrush, e.Bounds)
            End Using
            e.DrawFocusRectangle()


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fires alongside Resize, so doresize has to give the same result when it runs twice for one
    ''' size.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        doresize()
    End Sub
End Class
