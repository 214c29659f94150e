''' <summary>
''' Drives Form1 through loading, sorting, saving and closing against the file that MakeEditBin
''' writes into a fresh current folder. Buttons are clicked with PerformClick, and Answer clicks
''' through the modal dialog a click opens. Checks read the list and the working copy Edit.bin.temp
''' in the current folder.
''' </summary>
Public Class LoadTests
    <Fact>
    Sub LoadFillsTheListFromTheFile()
        Dim filePath As String = MakeEditBin()
        Dim form As New Form1
        form.Show()
        ' A name with no file behind it, then Cancel, must leave the list empty and Button5, the
        ' save button used below, disabled.
        form.OpenFileDialog1.FileName = Path.Combine(Path.GetDirectoryName(filePath), "missing.bin")
        Answer("Cancel", AddressOf form.Button2.PerformClick)
        Assert.Equal(0, form.ListView_Players.Items.Count)
        Assert.False(form.Button5.Enabled)

        form.OpenFileDialog1.FileName = filePath
        Answer("Open", AddressOf form.Button2.PerformClick)
        Assert.Equal(Rows, form.ListView_Players.Items.Count)
        AssertRowsHoldTheirRecords(form)
        ' The working copy starts byte-for-byte equal to the opened file.
        Assert.Equal(File.ReadAllBytes(filePath), File.ReadAllBytes("Edit.bin.temp"))
        Assert.True(form.Button5.Enabled)
        form.Close()
    End Sub

    <Fact>
    Sub SortOrdersByValueOrTextAndAReloadFillsEveryRow()
        Dim filePath As String = MakeEditBin()
        Dim form As Form1 = LoadedForm(filePath)
        Dim column = Function(c As Integer) form.ListView_Players.Items.Cast(Of ListViewItem).Select(Function(item) item.SubItems(c).Text).ToList()

        ' Ids have mixed lengths, so value order and ordinal text order differ: 9 comes before 10
        ' by value, but "10" before "9" as text, and the second assert shows the sort used values.
        Raise(form, "OnColumnClick", New ColumnClickEventArgs(2))
        Assert.Equal(column(2).OrderBy(Function(id) CInt(id)), column(2))
        Assert.NotEqual(column(2).OrderBy(Function(id) id, StringComparer.Ordinal), column(2))
        ' A second click on the same column reverses the order.
        Raise(form, "OnColumnClick", New ColumnClickEventArgs(2))
        Assert.Equal(column(2).OrderByDescending(Function(id) CInt(id)), column(2))
        Raise(form, "OnColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal(column(1).OrderBy(Function(name) name, StringComparer.Ordinal), column(1))

        ' Reopens the same file after sorting, so every position must again hold the row of that
        ' number from the file.
        Answer("Open", AddressOf form.Button2.PerformClick)
        AssertRowsHoldTheirRecords(form)
        form.Close()
    End Sub

    <Fact>
    Sub SaveWritesTheWorkingCopyOverTheOpenedFile()
        Dim filePath As String = MakeEditBin()
        Dim original() As Byte = File.ReadAllBytes(filePath)
        Dim form As Form1 = LoadedForm(filePath)
        CopyPaste(form, 3, 5)
        ' Button5 writes the working copy over the opened file, carrying the pasted block into it.
        form.Button5.PerformClick()
        Assert.NotEqual(original, File.ReadAllBytes(filePath))
        Assert.Equal(File.ReadAllBytes("Edit.bin.temp"), File.ReadAllBytes(filePath))
        form.Close()
    End Sub

    <Fact>
    Sub ClosingDeletesTheWorkingCopyAndLosesUnsavedEdits()
        Dim filePath As String = MakeEditBin()
        Dim original() As Byte = File.ReadAllBytes(filePath)
        Dim form As Form1 = LoadedForm(filePath)
        CopyPaste(form, 3, 5)
        ' The paste changes only the working copy, and closing deletes it without writing it back.
        Assert.NotEqual(original, File.ReadAllBytes("Edit.bin.temp"))
        form.Close()
        Assert.False(File.Exists("Edit.bin.temp"))
        Assert.Equal(original, File.ReadAllBytes(filePath))
    End Sub

    ''' <summary>Button1 is hidden, so the test shows it before clicking.</summary>
    <Fact>
    Sub TheFirstButtonReloadsTheListAndSaveKeepsItsFile()
        Dim filePath As String = MakeEditBin()
        Dim original() As Byte = File.ReadAllBytes(filePath)
        Dim form As Form1 = LoadedForm(filePath)
        CopyPaste(form, 3, 5)
        Raise(form, "OnColumnClick", New ColumnClickEventArgs(2))
        ' Other.bin copies the unchanged file; after the reload it must come back in file order
        ' despite the sort, and Save must leave it equal to the original bytes, so the earlier
        ' paste is not carried over.
        Dim other As String = Path.GetFullPath("Other.bin")
        File.Copy(filePath, other)
        form.OpenFileDialog1.FileName = other
        form.Button1.Visible = True
        Answer("Open", AddressOf form.Button1.PerformClick)
        Assert.Equal(Rows, form.ListView_Players.Items.Count)
        AssertRowsHoldTheirRecords(form)
        form.Button5.PerformClick()
        Assert.Equal(original, File.ReadAllBytes(other))
        form.Close()
    End Sub

    ''' <summary>Copy Player on the row at one list position, Paste Player on another.</summary>
    Private Sub CopyPaste(ByVal form As Form1, ByVal source As Integer, ByVal target As Integer)
        SelectRows(form, source)
        form.CopyPlayerToolStripMenuItem.PerformClick()
        SelectRows(form, target)
        form.PastPlayerToolStripMenuItem.PerformClick()
    End Sub

    Private Sub AssertRowsHoldTheirRecords(ByVal form As Form1)
        For r As Integer = 0 To Rows - 1
            Dim item As ListViewItem = form.ListView_Players.Items(r)
            ' Position r shows Index r + 1, the name without its zero padding, and the id as
            ' decimal text.
            Assert.Equal(CStr(r + 1), item.Text)
            Assert.Equal(PlayerName(r), item.SubItems(1).Text.TrimEnd(ChrW(0)))
            Assert.Equal(CStr(IdOf(r)), item.SubItems(2).Text)
        Next
    End Sub
End Class
