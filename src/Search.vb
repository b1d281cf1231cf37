''' <summary>
''' Lets the user pick a folder and a text fragment, then lists every folder and file under it whose
''' full path contains that fragment. Each match is added already checked, and the checked entries
''' can then be deleted. The search runs on the UI thread: SearchDrive calls itself once per
''' subfolder and reads the shared StopSearch flag before each entry, so the stop and close buttons
''' end it by setting that flag. The menu items check or uncheck every result, and deletion removes
''' checked files before checked folders.
''' </summary>
Public Class search
    Public objType As Object
    ''' <summary>
    ''' Each level of SearchDrive tests this before every entry, so setting it makes each level exit
    ''' at its next test and the whole recursion unwind.
    ''' </summary>
    Public StopSearch As Boolean
    Public AnyChecked As Boolean
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The flag is set before closing so a running search stops at its next test.
        StopSearch = True
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Search stays off while the search runs, since the file loop lets clicks through.
        Button2.Enabled = False
        Searchlst.Items.Clear()
        ' A stop from an earlier run leaves this True, which would end the new search at its first
        ' entry.
        StopSearch = False
        SearchDrive(Dirtxt.Text)
        ' Bar1 is disabled at load and first enabled here, once a search has finished.
        Bar1.Enabled = True
        Button2.Enabled = True
    End Sub
    Sub SearchDrive(ByVal Path As String)
        Dim Directories() As IO.DirectoryInfo
        Dim Files() As IO.FileInfo
        Dim Dirs As IO.DirectoryInfo
        Dim SearchFile As IO.FileInfo
        Dim lvitem As ListViewItem
        Dim Position As Integer
        ' Any exception, such as a folder that cannot be read, silently ends this level only: the
        ' parent call has its own Try and goes on with its next subfolder.
        Try
            Dim Searchfolder As IO.DirectoryInfo = New IO.DirectoryInfo(Path)
            Directories = Searchfolder.GetDirectories()
            Files = Searchfolder.GetFiles()

            ' Loop through each Directory
            For Each Dirs In Directories

                If StopSearch Then Exit Sub
                ' Both sides are lowercased and the whole path is matched, so files inside a
                ' matching folder match too. For example, fragment "Log" in "C:\App\Log\a.txt"
                ' gives 8, which is nonzero and counts as found. An empty fragment makes InStr
                ' return 1, so everything matches.
                Position = InStr(1, LCase(Dirs.FullName), LCase(Filetxt.Text), objType)
                If Position Then
                    lvitem = Searchlst.Items.Add(Dirs.FullName)
                    lvitem.Checked = True
                End If
                ' The subfolder is searched to the bottom before this folder's own files, so
                ' deeper results are listed above them.
                SearchDrive(Dirs.FullName)

            Next

            For Each SearchFile In Files
                If StopSearch Then Exit Sub
                Position = InStr(1, LCase(SearchFile.FullName), LCase(Filetxt.Text), objType)
                If Position Then
                    lvitem = Searchlst.Items.Add(SearchFile.FullName)
                    lvitem.Checked = True
                End If
                Application.DoEvents()
            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub search_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StopSearch = False
        Bar1.Enabled = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StopSearch = True
    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If Browser.ShowDialog() = DialogResult.OK Then Dirtxt.Text = Browser.SelectedPath
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        CheckAll(True)
    End Sub

    Private Sub UnselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnselectAllToolStripMenuItem.Click
        CheckAll(False)
    End Sub

    Private Sub CheckAll(ByVal Checked As Boolean)
        Dim Itm As ListViewItem

        With Searchlst
            ' Redraw is held off while every item changes.
            .BeginUpdate()
            For Each Itm In .Items
                Itm.Checked = Checked
            Next
            .EndUpdate()
        End With
    End Sub

    Private Sub DeleteFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteFilesToolStripMenuItem.Click
        Dim itemPath As Object
        ' CheckedItems holds only checked items, so this becomes True exactly when at least one
        ' result is checked.
        AnyChecked = False
        With Searchlst
            .BeginUpdate()
            Dim li As ListViewItem
            For Each li In .CheckedItems
                If li.Checked Then AnyChecked = True
            Next
            .EndUpdate()
        End With
        If AnyChecked Then
            With Searchlst
                .BeginUpdate()
                Dim li As ListViewItem
                For Each li In .CheckedItems
                    If li.Checked Then
                        itemPath = li.Text
                        ' The drive tells a file from a folder, whatever dots their names hold.
                        If IO.File.Exists(itemPath) Then
                            MsgBox("f")
                            ' The list item stays after its file is gone.
                            IO.File.Delete(itemPath)
                        End If
                    End If
                Next
                ' Folders are deleted after files, each with what it still holds. A folder listed
                ' under one already deleted is gone by its turn.
                For Each li In .CheckedItems
                    If li.Checked Then
                        itemPath = li.Text
                        If IO.Directory.Exists(itemPath) Then
                            MsgBox(itemPath)
                            IO.Directory.Delete(itemPath, True)
                        End If

                    End If
                Next

                .EndUpdate()
            End With

        End If
    End Sub
End Class
