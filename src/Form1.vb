' Lets the user browse folders in a tree, list the selected folder's contents, total their sizes
' and print a tree-style listing. Selecting a tree node fills ListView1 and the shared
' Folder_Name/File_Name arrays, with Folder_Su and File_Su holding their last indexes. Button1
' then walks the listed folders recursively for sizes, and Button2 builds the text that
' PrintDocument1 pages out. Selection must come before Button1 or Button2, since both read what it
' stored.
Imports System.IO
Imports System.Drawing.Printing

Public Class Form1

    Private now_Path As String
    ''' <summary>
    ''' Last filled index of each name array; -1 means none, so the print loops run zero times.
    ''' </summary>
    Private File_Su, Folder_Su As Integer
    ''' <summary>
    ''' Printable tree lines for the current folder; they grow with ReDim when a folder holds more
    ''' entries than fit.
    ''' </summary>
    Private File_Name(1000), Folder_Name(1000) As String
    Private print_Line As Integer   ' The TextBox1 line that the next page starts with.

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Each drive also gets its subfolders loaded so the tree shows an expand sign before the
        ' user opens it.
        TreeView1.Sorted = True

        '取得したドライブの数だけトップレベルのノードに登録する
        Dim drives() As String = System.IO.Directory.GetLogicalDrives()
        For i As Integer = 0 To drives.Length - 1
            Dim drive As String = drives(i)

            'ノードの作成
            Dim tn As New TreeNode(drive.Replace(Path.DirectorySeparatorChar, ""))

            'ノードを追加
            TreeView1.Nodes.Add(tn)

            ' Selecting the C drive raises AfterSelect, which fills the list on startup.
            If drive(0) = "C" Then
                'ノードの選択
                TreeView1.SelectedNode = tn
            End If
            'サブノードも追加する
            add_subNodes(tn)
        Next

        ListView1.Columns(2).Width = 120
        ListView1.Columns(1).Width = 100
        ' The name column takes the remaining width, leaving 23 pixels unassigned.
        ListView1.Columns(0).Width = ListView1.Width - ListView1.Columns(1).Width - ListView1.Columns(2).Width - 23

        StatusStrip1.Items(0).Text = ""

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Dim folderName As String
        ' The real count of folder rows, used only for the "n/total" progress in the title.
        Dim folder_Count As Integer
        Dim path As String

        Dim size As Long = 0   '全フォルダを含めた全サイズ
        Dim folder_size As Long
        Dim dSize As Long

        ' get_dirSize calls DoEvents, so the button and tree are disabled to stop a second run or
        ' a selection change during the walk.
        Button1.Enabled = False
        TreeView1.Enabled = False

        folderName = TreeView1.SelectedNode.FullPath

        folder_Count = 0
        For i As Integer = 0 To ListView1.Items.Count - 1
            ' Only folder rows have image 0, and AfterSelect adds folders before files, so i+1
            ' matches the folder number in the title.
            If ListView1.Items.Item(i).ImageIndex = 0 Then
                folder_Count += 1
            End If
        Next

        For i As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items.Item(i).ImageIndex = 0 Then

                Me.Text = "フォルダの中身印刷 " & CStr(i + 1) & "/" & CStr(folder_Count) & " " & folderName & "\"
                Me.Text += ListView1.Items.Item(i).SubItems.Item(0).Text
                Me.Text += " ..."

                path = folderName & "\" & ListView1.Items.Item(i).SubItems.Item(0).Text
                dSize = get_dirSize(New DirectoryInfo(path))
                ' A folder whose size can't be read keeps its blank size cell and adds nothing to
                ' the total.
                If dSize = -1 Then
                    'エラーの時
                    Continue For
                Else
                    ListView1.Items.Item(i).SubItems.Item(1).Text = Format(dSize, "#,##0")
                End If
                folder_size = dSize
            Else
                ' File rows already hold their length formatted with separators, converted back
                ' here.
                folder_size = CLng(ListView1.Items.Item(i).SubItems.Item(1).Text)
            End If

            size += folder_size
        Next

        ' MB is whole KB divided by 1024, then rounded, e.g. 3,000,000 bytes gives 2929/1024 ≈
        ' 2.86, shown as "3".
        StatusStrip1.Items(0).Text = "合計: " & Format(size, "#,##0") & " バイト　（約 " & Format(Int(size / 1024) / 1024, "#,##0") & " MB）"

        Me.Text = "フォルダの中身印刷 " & now_Path

        Button1.Enabled = True
        TreeView1.Enabled = True

    End Sub

    Private Sub TreeView1_BeforeExpand(sender As System.Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        Me.Text = "wait..."
        'まず直下のノードにフォルダがあるか調べ、サブノードも追加する
        add_subNodes(e.Node)
        'この階層の子ノードについても調べる
        For Each n As TreeNode In e.Node.Nodes
            add_subNodes(n)
        Next
        Me.Text = "フォルダの中身印刷 " & now_Path
    End Sub

    Private Sub TreeView1_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Dim fsc As New FileSysCompare

        TextBox1.Clear()

        Dim node As TreeNode = TreeView1.SelectedNode
        now_Path = node.FullPath

        'ドライブ直下の場合
        If now_Path = "" OrElse now_Path(now_Path.Length - 1) = ":" Then
            now_Path += "\"
        End If

        Me.Text = "フォルダの中身印刷 " + now_Path

        Dim inf As New DirectoryInfo(now_Path)
        Dim dirs() As DirectoryInfo
        Dim files() As FileInfo

        Try
            dirs = inf.GetDirectories
        Catch ex As Exception
            MsgBox(ex.Message)
            ' The path already names the new folder, so the old folder's list and counts go too.
            ListView1.Items.Clear()
            ' With -1 counts, a later print produces no folder or file entries for this folder.
            Folder_Su = -1
            File_Su = -1
            StatusStrip1.Items(0).Text = ""
            Exit Sub
        End Try

        ' FileSysCompare orders entries by name ignoring case.
        Array.Sort(dirs, fsc)  ' ソート
        files = inf.GetFiles
        Array.Sort(files, fsc)

        Dim str(3) As String

        ListView1.Items.Clear()

        If dirs.Length > Folder_Name.Length Then ReDim Folder_Name(dirs.Length - 1)
        For j As Integer = 0 To dirs.Length - 1
            str(0) = dirs(j).Name

            ' The last entry gets the closing branch "└" and the others "├", which draws the tree
            ' in the printout.
            If j = dirs.Length - 1 Then
                Folder_Name(j) = "       " & "└" & " " & dirs(j).Name
            Else
                Folder_Name(j) = "       " & "├" & " " & dirs(j).Name
            End If

            str(1) = ""
            str(2) = dirs(j).LastWriteTime

            ListView1.Items.Add(New ListViewItem(str, 0))

        Next
        Folder_Su = dirs.Length - 1

        If files.Length > File_Name.Length Then ReDim File_Name(files.Length - 1)
        For j As Integer = 0 To files.Length - 1
            str(0) = files(j).Name

            If j = files.Length - 1 Then
                File_Name(j) = "       " & "└" & " " & files(j).Name
            Else
                File_Name(j) = "       " & "├" & " " & files(j).Name
            End If

            str(1) = Format(files(j).Length, "#,##0")
            str(2) = files(j).LastWriteTime

            ListView1.Items.Add(New ListViewItem(str))

        Next

        StatusStrip1.Items(0).Text = ""

        File_Su = files.Length - 1
    End Sub

    Private Sub add_subNodes(ByVal tv_node As TreeNode)

        Try
            '指定されたフォルダのサブフォルダを取得する
            Dim cDi As New DirectoryInfo(tv_node.FullPath & "\")
            Dim cDi_sub As DirectoryInfo

            tv_node.Nodes.Clear()

            '直下のサブフォルダすべてにノードを作成する
            For Each cDi_sub In cDi.GetDirectories()
                'ノードの作成
                Dim sub_node As New TreeNode(cDi_sub.Name)
                'ノードを追加
                tv_node.Nodes.Add(sub_node)
            Next cDi_sub

        Catch ex As Exception
            ' Folders that can't be read are left without child nodes.
            Trace.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums file lengths under dirInfo recursively; -1 from any subfolder, however deep, makes the
    ''' whole result -1.
    ''' </summary>
    Private Function get_dirSize(ByVal dirInfo As IO.DirectoryInfo) As Long
        Dim dirs() As IO.DirectoryInfo
        Dim files() As IO.FileInfo
        Dim size As Long = 0
        Dim folder_size As Long
        Dim i As Integer

        Try
            '一つ下のフォルダを取得
            dirs = dirInfo.GetDirectories()

            'サブフォルダのサイズを合計
            For i = 0 To dirs.Length - 1
                ' Lets the window repaint and update its title during a long walk.
                My.Application.DoEvents()
                '再帰的に呼び出す
                folder_size = get_dirSize(dirs(i))
                If (folder_size = -1) Then
                    Return -1
                Else
                    size += folder_size
                End If
            Next

            '一つ下のファイルを取得
            files = dirInfo.GetFiles()
            For i = 0 To files.Length - 1
                size += files(i).Length
            Next

            Return size

        Catch
            'アクセスできなかったとき
            Return -1
        End Try
    End Function

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        Dim i As Integer

        ' Section headers appear only when there is at least one entry.
        If Folder_Su >= 0 Then
            TextBox1.Text = "＊＊ ＦＯＬＤＥＲＳ ＊＊＊＊＊" & vbCrLf
            TextBox1.Text += "       │ " & vbCrLf
        End If
        For i = 0 To Folder_Su
            TextBox1.Text += Folder_Name(i) + vbCrLf
        Next

        TextBox1.Text += vbCrLf & vbCrLf
        If File_Su >= 0 Then
            TextBox1.Text += "＊＊ ＦＩＬＥＳ ＊＊＊＊＊＊＊" & vbCrLf
            TextBox1.Text += "       │ " & vbCrLf
        End If
        For i = 0 To File_Su
            TextBox1.Text += File_Name(i) + vbCrLf
        Next

        ' Paging starts again at the first text line for each print job.
        print_Line = 0
        PrintDocument1.Print()
        TextBox1.Clear()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Mono's printer Graphics draws in points, not in the 1/100 inch of Windows, which would put
        ' the studio line past the sheet's edge. Mono keeps the Graphics from page to page, so the
        ' scale is set, not multiplied.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        e.Graphics.DrawString(now_Path, Me.Font, Brushes.Black, 100, 100)
        ' Each page takes the lines that fit above the bottom margin and asks for another page
        ' while lines are left.
        Dim lines() As String = TextBox1.Text.TrimEnd(ControlChars.Cr, ControlChars.Lf).Split({vbCrLf}, StringSplitOptions.None)
        Dim y As Single = 150
        ' A line goes on the page only if its whole height stays above the bottom margin. With a
        ' 15-unit font and Bottom 1000, lines start at 150, 165, … 975, giving 56 lines.
        Do While print_Line < lines.Length AndAlso y + Me.Font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
            e.Graphics.DrawString(lines(print_Line), Me.Font, Brushes.Black, 100, y)
            y += Me.Font.GetHeight(e.Graphics)
            print_Line += 1
        Loop
        ' True makes the print system raise this event again, resuming at print_Line.
        e.HasMorePages = print_Line < lines.Length
        ' These two lines are drawn on every page, with the time each page is drawn.
        e.Graphics.DrawString("Sora ＆ Rin Studio", Me.Font, Brushes.Black, 650, 80)
        e.Graphics.DrawString(DateTime.Now.ToString(), Me.Font, Brushes.Black, 650, 100)

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        End
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Form9.Show()
    End Sub

    ''' <summary>
    ''' Case-insensitive name comparer for the DirectoryInfo and FileInfo arrays sorted in
    ''' AfterSelect.
    ''' </summary>
    Public Class FileSysCompare
        Implements System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim fsix As FileSystemInfo = DirectCast(x, FileSystemInfo)
            Dim fsiy As FileSystemInfo = DirectCast(y, FileSystemInfo)

            ' Both names are uppercased first, so "a.txt" and "A.TXT" compare equal.
            Return StrComp(fsix.Name.ToUpper, fsiy.Name.ToUpper)
        End Function

    End Class
End Class
