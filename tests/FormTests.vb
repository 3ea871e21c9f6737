<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test drives Form1 as a user does, on folders it makes under the temporary folder.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own uniquely named folder
    ''' and its own Form1.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "b8t_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly form As New B8fdsize.Form1

    ''' <summary>
    ''' Showing the form here lets it fill the tree with drives before any test looks at it.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(root)
        form.Show()
    End Sub

    ''' <summary>
    ''' The recursive delete removes everything the test made, including nested folders and files.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(root, True)
    End Sub

    Private Function Under(parts() As String) As String
        Return Path.Combine({root}.Concat(parts).ToArray())
    End Function

    Private Sub MakeDir(ParamArray parts() As String)
        Directory.CreateDirectory(Under(parts))
    End Sub

    ''' <summary>
    ''' SetLength gives the file an exact size without writing any content, so sizes in the list are
    ''' known in advance.
    ''' </summary>
    Private Sub MakeFile(size As Long, ParamArray parts() As String)
        Using f = File.Create(Under(parts))
            f.SetLength(size)
        End Using
    End Sub

    ' Expands the tree from the drive root down to the test's folder, as a user would.
    Private Function RootNode() As TreeNode
        ' Walks from the first drive node, splitting the slash-separated root path and expanding
        ' each level so its children load before the next segment is matched by node text.
        Dim node As TreeNode = form.TreeView1.Nodes(0)
        For Each part In root.Split("/"c).Where(Function(p) p <> "")
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
        Next
        Return node
    End Function

    Private Function Rows() As String()
        ' Each row becomes "name|size", so a folder with a blank size column reads as "alpha|".
        Return form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray()
    End Function

    Private Shared Function InOrder(text As String, parts() As String) As Boolean
        Dim at = 0
        For Each part In parts
            ' Each part is searched from where the previous part was found; for "abc", {"a","c"}
            ' gives 0 then 2 and passes, while {"c","a"} gives 2 then -1 and fails.
            at = text.IndexOf(part, at)
            If at < 0 Then Return False
        Next
        Return True
    End Function

    Private Shared Function Run(file As String, args As String) As String
        Using p = Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Reading all output before waiting keeps the child from blocking on a full pipe.
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Public Sub Start_AddsOneNodePerDriveWithSubfoldersAndClearsStatus()
        Assert.Equal(Directory.GetLogicalDrives().Length, form.TreeView1.Nodes.Count)
        Assert.NotEmpty(form.TreeView1.Nodes(0).Nodes)
        Assert.Equal("", form.StatusStrip1.Items(0).Text)
    End Sub

    <Fact>
    Public Sub Browse_ExpandLoadsSubfoldersAndTheirs()
        MakeDir("a", "x")
        MakeDir("b")
        Dim node = RootNode()
        node.Expand()
        Assert.Equal({"a", "b"}, node.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Assert.Equal("x", node.Nodes(0).Nodes(0).Text)
        Assert.Empty(node.Nodes(1).Nodes)
    End Sub

    <Fact>
    Public Sub List_FoldersThenFilesEachByNameIgnoringCase()
        MakeDir("Zeta")
        MakeDir("alpha")
        MakeFile(1234, "B.txt")
        MakeFile(5, "a.txt")
        Dim node = RootNode()
        node.Expand()
        form.TreeView1.SelectedNode = node
        ' Folders come before files, each sorted ignoring case, so alpha precedes Zeta and a.txt
        ' precedes B.txt; 1234 bytes shows as 1,234.
        Assert.Equal({"alpha|", "Zeta|", "a.txt|5", "B.txt|1,234"}, Rows())
        ' Folders carry image 0 and files none (-1).
        Assert.Equal({0, 0, -1, -1}, form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.ImageIndex))
        Assert.EndsWith(root.Replace("/", "\"), form.Text)

        ' A folder that can no longer be read leaves an empty list, not the last folder's.
        Directory.Delete(Under({"Zeta"}))
        ' While the selection change runs, the timer closes every form except Form1 every 200 ms,
        ' so no other window can hold the assignment up.
        Using closer As New Timer With {.Interval = 200, .Enabled = True}
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList().ForEach(Sub(f) f.Close())
            form.TreeView1.SelectedNode = node.Nodes(1)
        End Using
        Assert.Empty(Rows())
    End Sub

    <Fact>
    Public Sub Size_FillsFolderSizesAndTotal_AndAnUnreadableFolderStaysBlank()
        MakeDir("a", "x")
        MakeFile(3 * 1048576, "a", "big")
        MakeFile(100, "a", "x", "small")
        MakeDir("gone")
        MakeFile(7, "gone", "f")
        MakeFile(20, "top")
        form.TreeView1.SelectedNode = RootNode()
        ' Zeta is gone from disk by now, so selecting its node must fail to read it.
        Directory.Delete(Under({"gone"}), True)
        form.Button1.PerformClick()
        ' Sizing runs after gone is deleted, so its row keeps a blank size; a is 3 × 1,048,576 +
        ' 100 = 3,145,828.
        Assert.Equal({"a|3,145,828", "gone|", "top|20"}, Rows())
        ' The total adds top's 20 to reach 3,145,848 bytes, which is about 3 MB.
        Assert.Equal("合計: 3,145,848 バイト　（約 3 MB）", form.StatusStrip1.Items(0).Text)
        Assert.True(form.Button1.Enabled AndAlso form.TreeView1.Enabled)
    End Sub

    <Fact>
    Public Sub Print_SendsStudioLinePathHeadersAndNamesToTheDefaultPrinter()
        MakeDir("only")
        MakeFile(1, "b.txt")
        MakeFile(1, "a.txt")
        ' Eighty more files make the list long enough to need a second page.
        For i = 1 To 80
            MakeFile(1, "c" & i.ToString("00"))
        Next
        form.TreeView1.SelectedNode = RootNode()
        ' The default printer is expected to write its output as PDF files under HOME/PDF.
        Dim pdfDir = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim parts = {"Sora ＆ Rin Studio", root.Replace("/", "\"), "＊＊ ＦＯＬＤＥＲＳ", "only", "＊＊ ＦＩＬＥＳ", "a.txt", "b.txt", "c80"}
        ' Starting one second early keeps the first PDF from being missed through timestamp
        ' rounding.
        Dim since = DateTime.Now.AddSeconds(-1)
        Dim printed As FileInfo = Nothing
        ' A second print starts again from the first line.
        For Each copy In {1, 2}
            form.Button2.PerformClick()
            Dim text = ""
            ' Polls up to 60 times at 500 ms, about 30 seconds, for the PDF to appear and hold
            ' every part in order.
            For i = 1 To 60
                If Directory.Exists(pdfDir) Then
                    For Each pdf In New DirectoryInfo(pdfDir).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= since)
                        printed = pdf
                        text = Run("pdftotext", "-layout """ & printed.FullName & """ -")
                    Next
                End If
                If InOrder(text, parts) Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Assert.True(InOrder(text, parts), "printed:" & vbLf & text)
            ' The next copy must be a PDF written after this one.
            since = printed.LastWriteTime.AddTicks(1)
        Next
        ' The list takes two pages, and the second is drawn at the first one's place and size.
        Dim widths = System.Text.RegularExpressions.Regex.Matches(Run("pdftotext", "-bbox """ & printed.FullName & """ -"), "xMin=""([\d.]+)"" yMin=""[\d.]+"" xMax=""([\d.]+)""[^>]*>Studio<").
            Cast(Of System.Text.RegularExpressions.Match)().Select(Function(m) Math.Round(Val(m.Groups(2).Value) - Val(m.Groups(1).Value), 1)).ToArray()
        ' Each match is one occurrence of Studio, its width being xMax minus xMin rounded to 0.1.
        Assert.Equal(2, widths.Length)
        Assert.Equal(widths(0), widths(1))
    End Sub

    <Fact>
    Public Sub Help_ShowsForm9()
        form.Button4.PerformClick()
        ' Single fails unless exactly one Form9 is open.
        Dim help = Application.OpenForms.OfType(Of B8fdsize.Form9)().Single()
        Assert.True(help.Visible)
        help.Close()
    End Sub

    <Fact>
    Public Sub End_EndsTheProgram()
        ' The test's own form is closed first, so the only END window found belongs to the
        ' launched program.
        form.Dispose()
        Application.DoEvents()
        Using app = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "B8fdsize.exe") & """") With {.UseShellExecute = False})
            ' xdotool waits for a visible window titled exactly END, with timeout capping the wait
            ' at 60 seconds.
            Dim button = Run("timeout", "60 xdotool search --sync --onlyvisible --name ^END$").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).First()
            Run("xdotool", "mousemove --window " & button & " 10 10 click 1")
            Dim ended = app.WaitForExit(20000)
            ' A program that does not end within 20 seconds is killed so that it does not outlive
            ' the test.
            If Not ended Then app.Kill()
            Assert.True(ended)
        End Using
    End Sub
End Class
