Public Class SearchTests
    Inherits FormTest

    <Fact>
    Public Sub SearchListsMatchesCheckedAndDeletesTheCheckedFiles()
        Dim Found As String = Directory.CreateDirectory(Path.Combine(Folder, "zqfind dir")).FullName
        Dim Match As String = Path.Combine(Folder, "zqfind.txt")
        Dim Other As String = Path.Combine(Folder, "other.txt")
        File.WriteAllText(Match, "")
        File.WriteAllText(Other, "")
        Forms.search.Show()
        Dim Search As Cleanse.search = Forms.search
        Assert.Equal(New System.Drawing.Size(32, 32), Search.PictureBox1.Size)
        Search.Filetxt.Text = "zqFind"
        Search.Dirtxt.Text = Folder

        Search.Button2.PerformClick()

        Dim Items As List(Of ListViewItem) = Search.Searchlst.Items.Cast(Of ListViewItem).ToList()
        Assert.Equal(New String() {Found, Match}, Items.Select(Function(I) I.Text).OrderBy(Function(T) T, StringComparer.Ordinal).ToArray())
        Assert.All(Items, Sub(I) Assert.True(I.Checked))
        Search.UnselectAllToolStripMenuItem.PerformClick()
        Assert.All(Items, Sub(I) Assert.False(I.Checked))
        Search.SelectAllToolStripMenuItem.PerformClick()
        Assert.All(Items, Sub(I) Assert.True(I.Checked))

        Answers.Enqueue(DialogResult.OK)
        Answers.Enqueue(DialogResult.OK)
        Search.DeleteFilesToolStripMenuItem.PerformClick()
        Assert.False(File.Exists(Match) Or Directory.Exists(Found))
        Assert.True(File.Exists(Other))

        Search.Dirtxt.Text = ""
        Search.Button2.PerformClick()
        Assert.Empty(Search.Searchlst.Items)
    End Sub

End Class
