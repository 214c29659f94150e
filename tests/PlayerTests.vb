''' <summary>Copy, Paste, Export and Import, each on a list sorted by Player Name first.</summary>
Public Class PlayerTests
    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its own file, its original bytes and
    ''' a loaded form.
    ''' </summary>
    Private ReadOnly original() As Byte
    Private ReadOnly form As Form1

    Sub New()
        Dim filePath As String = MakeEditBin()
        original = File.ReadAllBytes(filePath)
        form = LoadedForm(filePath)
    End Sub

    ''' <summary>
    ''' Index is the one-based record number, so this maps a list position to the record's row in
    ''' the file even after sorting: Index "43" gives record 42, whose block starts at 42*228+1040.
    ''' </summary>
    Private Function Record(ByVal position As Integer) As Integer
        Return CInt(form.ListView_Players.Items(position).Text) - 1
    End Function

    Private Sub RightClickList()
        Raise(form, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
    End Sub

    <Fact>
    Sub PasteTakesTheCopiedPlayersBlockAndKeepsItsId()
        ' Copy is enabled only with one row selected, Paste stays disabled until something has
        ' been copied, and both are off with two rows selected.
        SelectRows(form, 0)
        RightClickList()
        Assert.True(form.CopyPlayerToolStripMenuItem.Enabled)
        Assert.False(form.PastPlayerToolStripMenuItem.Enabled)
        SelectRows(form, 0, 1)
        RightClickList()
        Assert.False(form.CopyPlayerToolStripMenuItem.Enabled)
        Assert.False(form.PastPlayerToolStripMenuItem.Enabled)

        Raise(form, "OnColumnClick", New ColumnClickEventArgs(1))
        Dim source As Integer = Record(1), target As Integer = Record(2)
        SelectRows(form, 1)
        RightClickList()
        form.CopyPlayerToolStripMenuItem.PerformClick()
        SelectRows(form, 2)
        RightClickList()
        Assert.True(form.PastPlayerToolStripMenuItem.Enabled)
        form.PastPlayerToolStripMenuItem.PerformClick()

        ' The id sits at offset 1036, four bytes before the block, so the target keeps its own;
        ' the name at 1086 lies 46 bytes into the block, so the pasted row shows the source's
        ' name.
        Dim edited() As Byte = File.ReadAllBytes("Edit.bin.temp")
        Assert.Equal(Block(original, source), Block(edited, target))
        Assert.Equal(IdOf(target), BitConverter.ToInt32(edited, target * 228 + 1036))
        Assert.Equal(PlayerName(source), form.ListView_Players.SelectedItems(0).SubItems(1).Text.TrimEnd(ChrW(0)))
        ' Button3 is hidden; clicking it writes the copied block to Test.txt in the current
        ' folder.
        form.Button3.Visible = True
        form.Button3.PerformClick()
        Assert.Equal(Block(original, source), File.ReadAllBytes("Test.txt"))
        form.Close()
    End Sub

    <Fact>
    Sub ExportWritesEachRowsBlockNamedByItsId()
        Raise(form, "OnColumnClick", New ColumnClickEventArgs(1))
        ' With no export folder chosen, a dialog is answered and nothing is written: the current
        ' folder still holds only Edit.bin and Edit.bin.temp.
        SelectRows(form, 1)
        Assert.True(Answer("OK", AddressOf form.ExportPlayerToolStripMenuItem.PerformClick))
        Assert.Equal(2, Directory.GetFiles(".").Length)

        Dim folder As String = Directory.CreateDirectory("export").FullName
        form.FolderBrowserDialog1.SelectedPath = folder
        Answer("OK", AddressOf form.Button4.PerformClick)
        Assert.Equal(folder, form.TextBox_ExportPlayerPath.Text)
        ' One row, then two, give three files, each named by its record's id and holding that
        ' record's block.
        form.ExportPlayerToolStripMenuItem.PerformClick()
        SelectRows(form, 2, 3)
        form.ExportPlayerToolStripMenuItem.PerformClick()

        Assert.Equal(3, Directory.GetFiles(folder).Length)
        For Each position As Integer In {1, 2, 3}
            Dim exported As String = Directory.GetFiles(folder, IdOf(Record(position)) & ".*").Single()
            Assert.Equal(Block(original, Record(position)), File.ReadAllBytes(exported))
        Next
        form.Close()
    End Sub

    <Fact>
    Sub ImportWritesAChosenFileOrEachRowsFileFromAFolder()
        Raise(form, "OnColumnClick", New ColumnClickEventArgs(1))
        ' The extension is the filter's second part without its star, so a filter "Player|*.pl"
        ' gives ".pl".
        Dim extension As String = form.OpenFileDialog2.Filter.Split("|"c)(1).TrimStart("*"c)
        File.WriteAllBytes("donor" & extension, Block(original, 100))
        SelectRows(form, 1)
        form.OpenFileDialog2.FileName = Path.GetFullPath("donor" & extension)
        Answer("Open", AddressOf form.ImportPlayerToolStripMenuItem.PerformClick)
        Assert.Equal(Block(original, 100), Block(File.ReadAllBytes("Edit.bin.temp"), Record(1)))
        Assert.Equal(PlayerName(100), form.ListView_Players.Items(1).SubItems(1).Text.TrimEnd(ChrW(0)))

        ' With several rows selected, the import reads a folder: each selected record takes the
        ' file named by its id, and the record at position 3, which has none, stays unchanged.
        Dim folder As String = Directory.CreateDirectory("import").FullName
        File.WriteAllBytes(Path.Combine(folder, IdOf(Record(2)) & extension), Block(original, 200))
        SelectRows(form, 2, 3)
        form.FolderBrowserDialog2.SelectedPath = folder
        Answer("OK", AddressOf form.ImportPlayerToolStripMenuItem.PerformClick)
        Dim edited() As Byte = File.ReadAllBytes("Edit.bin.temp")
        Assert.Equal(Block(original, 200), Block(edited, Record(2)))
        Assert.Equal(Block(original, Record(3)), Block(edited, Record(3)))
        form.Close()
    End Sub
End Class
