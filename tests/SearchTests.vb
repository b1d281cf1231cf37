''' <summary>
''' The test fills its own folder with entries that do and don't contain "zqfind". It points the
''' search form at that folder, runs the search, and toggles the check marks through the menu. It
''' then deletes the checked entries and checks that clearing the folder field gives an empty
''' result.
''' </summary>
Public Class SearchTests
    Inherits FormTest

    <Fact>
    Public Sub SearchListsMatchesCheckedAndDeletesTheCheckedFiles()
        Dim Found As String = Directory.CreateDirectory(Path.Combine(Folder, "zqfind dir")).FullName
        ' A dotted folder holding a folder, and a file without an extension.
        Dim Dotted As String = Directory.CreateDirectory(Path.Combine(Folder, "zqfind.d")).FullName
        Dim Inner As String = Directory.CreateDirectory(Path.Combine(Dotted, "inner")).FullName
        Dim Plain As String = Path.Combine(Folder, "zqfind")
        File.WriteAllText(Plain, "")
        Dim Match As String = Path.Combine(Folder, "zqfind.txt")
        Dim Other As String = Path.Combine(Folder, "other.txt")
        File.WriteAllText(Match, "")
        File.WriteAllText(Other, "")
        Forms.search.Show()
        Dim Search As Cleanse.search = Forms.search
        Assert.Equal(New System.Drawing.Size(32, 32), Search.PictureBox1.Size)
        ' Mixed-case text against lower-case names: matching is expected to ignore case.
        Search.Filetxt.Text = "zqFind"
        Search.Dirtxt.Text = Folder

        Search.Button2.PerformClick()

        Dim Items As List(Of ListViewItem) = Search.Searchlst.Items.Cast(Of ListViewItem).ToList()
        ' The ordinal sort fixes the order, since a space sorts before a dot. "inner" is listed
        ' although its own name doesn't match, and other.txt is left out.
        Assert.Equal(New String() {Plain, Found, Dotted, Inner, Match}, Items.Select(Function(I) I.Text).OrderBy(Function(T) T, StringComparer.Ordinal).ToArray())
        ' Results are expected to arrive checked.
        Assert.All(Items, Sub(I) Assert.True(I.Checked))
        Search.UnselectAllToolStripMenuItem.PerformClick()
        Assert.All(Items, Sub(I) Assert.False(I.Checked))
        Search.SelectAllToolStripMenuItem.PerformClick()
        Assert.All(Items, Sub(I) Assert.True(I.Checked))

        Search.DeleteFilesToolStripMenuItem.PerformClick()
        ' Inner is not checked separately here; it goes with Dotted when that folder is deleted.
        Assert.False(File.Exists(Match) Or File.Exists(Plain) Or Directory.Exists(Found) Or Directory.Exists(Dotted))
        Assert.True(File.Exists(Other))

        Search.Dirtxt.Text = ""
        ' The earlier results are expected to be cleared even when nothing is searched.
        Search.Button2.PerformClick()
        Assert.Empty(Search.Searchlst.Items)
    End Sub

End Class
