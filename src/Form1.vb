' Edits a fixed-layout binary file of 8171 records, each 228 bytes, through a working copy named
' Edit.bin.temp in the current folder. A loader copies the chosen file there and fills the list
' with each record's number, name and id. Copy and paste, import, export and the dump button then
' read or write a record's 224-byte block in the working copy, finding the record from a row's
' Index column. TextBox_Path holds the loaded path that Save overwrites with the whole working
' copy. TextBox_Copying holds the 0-based index stored by Copy, which Paste and the dump read.
' Each stream is closed before the next open, since File.Open as used here locks the file; closing
' the form deletes the working copy.
Imports System.IO
Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Whether anything loads rests on the FileExists test below, so a path that names no file
        ' leaves the list untouched.
        OpenFileDialog1.ShowDialog()
        Dim filePath As String = OpenFileDialog1.FileName
        If My.Computer.FileSystem.FileExists(filePath) Then
            ' Like the EDIT.bin loader, the chosen file becomes the working copy that Save writes
            ' back.
            FileCopy(filePath, "Edit.bin.temp")
            Dim playerCount As Long
            ' This reader opens the chosen file, not the working copy, with read/write access and
            ' no sharing, so the file stays locked until Close at the end.
            Dim BReader As BinaryReader = New BinaryReader(File.Open(filePath, FileMode.Open))
            Dim i As Integer
            Dim Byte1, Byte2, Byte3, Byte4 As Byte
            Dim hexText1, hexText2, hexText3, hexText4 As String
            Dim playerId As String
            Dim data() As Byte
            Dim nameChars As Char()
            Dim playerName As String

            ' The list is cleared and its sorter dropped, so each row added sits at i-1.
            ListView_Players.Items.Clear()
            ListView_Players.ListViewItemSorter = Nothing
            ListView_Players.BeginUpdate()
            TextBox_Path.Text = filePath
            ' Record i (1 to 8171) begins its 4-byte id at i*228+808 and its 26-byte name at
            ' i*228+858; for i = 1 these are bytes 1036 and 1086.
            playerCount = 8171
            For i = 1 To playerCount

                ' Seek origin 0 is SeekOrigin.Begin, so each offset is absolute; the four id bytes
                ' are read one at a time, lowest first.
                BReader.BaseStream.Seek(((i * 228) + 808), 0)
                Byte1 = BReader.ReadByte()
                hexText1 = Hex(Byte1).PadLeft(2, "0"c)
                BReader.BaseStream.Seek(((i * 228) + 808 + 1), 0)
                Byte2 = BReader.ReadByte()
                hexText2 = Hex(Byte2).PadLeft(2, "0"c)
                BReader.BaseStream.Seek(((i * 228) + 808 + 2), 0)
                Byte3 = BReader.ReadByte()
                hexText3 = Hex(Byte3).PadLeft(2, "0"c)
                BReader.BaseStream.Seek(((i * 228) + 808 + 3), 0)
                Byte4 = BReader.ReadByte()
                hexText4 = Hex(Byte4).PadLeft(2, "0"c)
                ' Each row gets its record number and two blank sub-items, which the branch that
                ' runs fills with the name (1) and the id (2).
                ListView_Players.Items.Add(i)
                ListView_Players.Items(i - 1).SubItems.Add("")
                ListView_Players.Items(i - 1).SubItems.Add("")


                ' Each byte is padded to two hex digits, so none reads "0" and the last branch below
                ' joins the id.
                If hexText1 = "0" Then
                    playerId = Convert.ToString(Convert.ToInt32(hexText4 + hexText3 + hexText2 + "0" + hexText1, 16), 10)
                    ListView_Players.Items(i - 1).SubItems.Item(1).Text = playerId
                    BReader.BaseStream.Seek(((i * 228) + 858), 0)
                    data = BReader.ReadBytes(26)
                    nameChars = System.Text.Encoding.ASCII.GetChars(data)
                    playerName = New String(nameChars)
                    ListView_Players.Items(i - 1).SubItems.Item(2).Text = playerName
                End If
                If hexText2 = "0" Then
                    playerId = Convert.ToString(Convert.ToInt32(hexText4 + hexText3 + "0" + hexText2 + hexText1, 16), 10)
                    ListView_Players.Items(i - 1).SubItems.Item(1).Text = playerId
                    BReader.BaseStream.Seek(((i * 228) + 858), 0)
                    data = BReader.ReadBytes(26)
                    nameChars = System.Text.Encoding.ASCII.GetChars(data)
                    playerName = New String(nameChars)
                    ListView_Players.Items(i - 1).SubItems.Item(2).Text = playerName
                End If
                If hexText2 = "0" Then
                    playerId = Convert.ToString(Convert.ToInt32(hexText4 + hexText3 + "0" + hexText2 + hexText1, 16), 10)
                    ListView_Players.Items(i - 1).SubItems.Item(1).Text = playerId
                    BReader.BaseStream.Seek(((i * 228) + 858), 0)
                    data = BReader.ReadBytes(26)
                    nameChars = System.Text.Encoding.ASCII.GetChars(data)
                    playerName = New String(nameChars)
                    ListView_Players.Items(i - 1).SubItems.Item(2).Text = playerName
                End If
                If hexText1 = "0" And hexText2 = "0" Then
                    playerId = Convert.ToString(Convert.ToInt32(hexText4 + hexText3 + hexText2 + "0" + hexText1 + "0", 16), 10)
                    ListView_Players.Items(i - 1).SubItems.Item(1).Text = playerId
                    BReader.BaseStream.Seek(((i * 228) + 858), 0)
                    data = BReader.ReadBytes(26)
                    nameChars = System.Text.Encoding.ASCII.GetChars(data)
                    playerName = New String(nameChars)
                    ListView_Players.Items(i - 1).SubItems.Item(2).Text = playerName
                End If
                If hexText1 <> "0" And hexText2 <> "0" Then
                    playerId = Convert.ToString(Convert.ToInt32(hexText4 + hexText3 + hexText2 + hexText1, 16), 10)
                    ListView_Players.Items(i - 1).SubItems.Item(2).Text = playerId
                    BReader.BaseStream.Seek(((i * 228) + 858), 0)
                    data = BReader.ReadBytes(26)
                    nameChars = System.Text.Encoding.ASCII.GetChars(data)
                    playerName = New String(nameChars)
                    ListView_Players.Items(i - 1).SubItems.Item(1).Text = playerName
                End If
            Next
            ListView_Players.EndUpdate()
            BReader.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OpenFileDialog1.ShowDialog()
        Dim filePath As String = OpenFileDialog1.FileName
        If My.Computer.FileSystem.FileExists(filePath) Then
            ' Everything below reads the working copy, so the chosen file is not written until
            ' Save copies the working copy over it.
            FileCopy(filePath, "Edit.bin.temp")
            Dim tempPath As String
            tempPath = "Edit.bin.temp"

            Dim playerCount As Long
            ' Opened read/write with no sharing, so the working copy stays locked until the
            ' Finally block closes it, which the other handlers need before they open it.
            Dim BReader As BinaryReader = New BinaryReader(File.Open(tempPath, FileMode.Open))
            Dim i As Integer
            Dim Byte1, Byte2, Byte3, Byte4 As Byte
            Dim hexText1, hexText2, hexText3, hexText4 As String
            Dim playerId As String

            Dim data() As Byte
            Dim nameChars As Char()
            Dim playerName As String
            ' The list is cleared, and its sorter dropped, so a reload does not append to the old
            ' rows and the row just added sits at position i-1. The list is redrawn once, at the end.
            ListView_Players.Items.Clear()
            ListView_Players.ListViewItemSorter = Nothing
            ListView_Players.BeginUpdate()
            TextBox_Path.Text = filePath
            playerCount = 8171
            Try
                ' The last record's name ends at byte 1,863,872, so a shorter file makes ReadByte or
                ' ReadBytes run past the end. Finally still closes the working copy and redraws the
                ' list.
                For i = 1 To playerCount
                    BReader.BaseStream.Seek(((i * 228) + 808), 0)
                    Byte1 = BReader.ReadByte()
                    ' Hex gives one digit for values below 16, so byte 05 gives "5". The length
                    ' checks below pad these so each byte keeps two places in the joined id.
                    hexText1 = Hex(Byte1)
                    BReader.BaseStream.Seek(((i * 228) + 808 + 1), 0)
                    Byte2 = BReader.ReadByte()
                    hexText2 = Hex(Byte2)
                    BReader.BaseStream.Seek(((i * 228) + 808 + 2), 0)
                    Byte3 = BReader.ReadByte()
                    hexText3 = Hex(Byte3)
                    BReader.BaseStream.Seek(((i * 228) + 808 + 3), 0)
                    Byte4 = BReader.ReadByte()
                    hexText4 = Hex(Byte4)
                    ' The Index column shows the 1-based record number i. The other handlers take i-1
                    ' from it for offsets, so they find the row's record in any order.
                    ListView_Players.Items.Add(i)
                    ListView_Players.Items(i - 1).SubItems.Add("")
                    ListView_Players.Items(i - 1).SubItems.Add("")

                    If hexText1.Length = 1 Then
                        hexText1 = "0" + hexText1
                    End If
                    If hexText2.Length = 1 Then
                        hexText2 = "0" + hexText2
                    End If

                    If hexText3.Length = 1 Then
                        hexText3 = "0" + hexText3
                    End If
                    If hexText4.Length = 1 Then
                        hexText4 = "0" + hexText4
                    End If
                    ' The bytes join highest first, so the id is read little-endian: bytes 39 30
                    ' 00 00 give "00003039", which is 12345. Base-16 Convert.ToInt32 reads eight
                    ' digits as two's complement, so a top byte of 80 or more gives a negative id.
                    playerId = Convert.ToString(Convert.ToInt32(hexText4 + hexText3 + hexText2 + hexText1, 16), 10)
                    ListView_Players.Items(i - 1).SubItems.Item(2).Text = playerId
                    ' The name starts 50 bytes past the id. All 26 bytes are decoded, so zero
                    ' bytes in the field become NUL characters in the shown text.
                    BReader.BaseStream.Seek(((i * 228) + 858), 0)
                    data = BReader.ReadBytes(26)
                    nameChars = System.Text.Encoding.ASCII.GetChars(data)
                    playerName = New String(nameChars)
                    ListView_Players.Items(i - 1).SubItems.Item(1).Text = playerName
                Next
            Finally
                ListView_Players.EndUpdate()
                BReader.Close()
            End Try
            ' The list and Save become usable only when the loop finishes; an exception skips
            ' these lines once Finally has run.
            ListView_Players.Enabled = True
            ToolStripStatusLabel1.Text = "'" & filePath & "'  Loaded !!!"
            Button5.Enabled = True


        End If
    End Sub
    ''' <summary>
    ''' Stores the source row's record. An empty box means nothing has been copied, and the
    ''' MouseClick handler uses this to enable Paste.
    ''' </summary>
    Private Sub CopyPlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyPlayerToolStripMenuItem.Click
        Dim selectedIndex As String = ListView_Players.SelectedItems.Item(0).Text - 1
        TextBox_Copying.Text = selectedIndex
    End Sub

    Private Sub PastPlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastPlayerToolStripMenuItem.Click
        ' The name shown before the paste, kept for the status text.
        Dim replacedName As String = ListView_Players.SelectedItems.Item(0).SubItems.Item(1).Text
        Dim tempPath As String
        tempPath = "Edit.bin.temp"
        Dim copyIndex As String = TextBox_Copying.Text
        ' The row's record, from its Index column, so it holds after a sort.
        Dim pasteIndex As String = ListView_Players.SelectedItems.Item(0).Text - 1
        Dim BReader As BinaryReader = New BinaryReader(File.Open(tempPath, FileMode.Open))
        ' The 224-byte block starts at index*228+1040, which for record number n is n*228+812,
        ' just past the 4-byte id at n*228+808. A paste therefore copies everything but the id,
        ' and the target keeps its own.
        BReader.BaseStream.Seek(((copyIndex * 228) + 1040), 0)
        Dim data() As Byte
        data = BReader.ReadBytes(224)
        ' 46 bytes into the block is n*228+858, the spot the loaders read the name from, so the
        ' row can show the new name without a reload.
        BReader.BaseStream.Seek(((copyIndex * 228) + 1086), 0)
        Dim nameBytes() As Byte
        nameBytes = BReader.ReadBytes(26)
        Dim nameChars As Char()
        Dim playerName As String
        nameChars = System.Text.Encoding.ASCII.GetChars(nameBytes)
        playerName = New String(nameChars)
        ' The reader must be closed before the writer opens, because File.Open without share
        ' arguments locks the file and a second open would throw an IOException.
        BReader.Close()
        ' Shows the target offset: Index 3 gives index 2, and 2*228+1040 = 1496.
        TextBox1.Text = (pasteIndex * 228) + 1040
        Dim BWriter As BinaryWriter = New BinaryWriter(File.Open(tempPath, FileMode.Open))
        BWriter.BaseStream.Seek(((pasteIndex * 228) + 1040), 0)
        ' FileMode.Open keeps the rest of the working copy, so Write overwrites just these 224
        ' bytes in place.
        BWriter.Write(data)
        ListView_Players.SelectedItems.Item(0).SubItems.Item(1).Text = playerName
        BWriter.Close()
        ToolStripStatusLabel1.Text = "'" & replacedName & "Replaced With " & playerName & "'"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim tempPath As String
        tempPath = "Edit.bin.temp"
        ' TextBox_Copying must hold an index stored by Copy; its text is converted to a number in
        ' the offset below.
        Dim copyIndex As String = TextBox_Copying.Text
        Dim BReader As BinaryReader = New BinaryReader(File.Open(tempPath, FileMode.Open))
        BReader.BaseStream.Seek(((copyIndex * 228) + 1040), 0)
        Dim data() As Byte
        data = BReader.ReadBytes(224)
        BReader.Close()
        Dim outputPath As String
        ' Beside the working copy, in the current folder; Create makes the file or empties it.
        outputPath = "Test.txt"
        Dim BWriter As BinaryWriter = New BinaryWriter(File.Open(outputPath, FileMode.Create))
        BWriter.BaseStream.Write(data, 0, 224)
        BWriter.Close()
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close; File.Delete does not throw when the working copy was never made.
        File.Delete("Edit.bin.temp")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        FolderBrowserDialog1.ShowDialog()
        ' The box takes whatever SelectedPath holds after the dialog closes, whether or not a
        ' folder was chosen.
        TextBox_ExportPlayerPath.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub ExportPlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportPlayerToolStripMenuItem.Click
        If TextBox_ExportPlayerPath.Text = "" Then
            MsgBox("You Must Select 'Players Export Path' First", MsgBoxStyle.OkOnly, "Notic")
        End If
        If TextBox_ExportPlayerPath.Text <> "" Then
            Dim i As Integer
            Dim tempPath, playerIndex, exportFolder, playerId As String
            ' i first holds the selection count; with no row selected, neither branch runs.
            i = ListView_Players.SelectedItems.Count
            Dim extension, exportFile, firstIndex As String
            If i > 1 Then
                ' The end bound is read once, before i is reused as the counter. With 3 rows
                ' selected the loop runs 1 to 3 and leaves i = 4, so the status shows 3 and the i
                ' = 1 test below is false.
                For i = 1 To i
                    tempPath = "Edit.bin.temp"
                    playerIndex = ListView_Players.SelectedItems.Item(i - 1).Text - 1
                    Dim BReader As BinaryReader = New BinaryReader(File.Open(tempPath, FileMode.Open))
                    BReader.BaseStream.Seek(((playerIndex * 228) + 1040), 0)
                    Dim data() As Byte
                    data = BReader.ReadBytes(224)
                    BReader.Close()
                    exportFolder = TextBox_ExportPlayerPath.Text & "\"
                    playerId = ListView_Players.SelectedItems.Item(i - 1).SubItems.Item(2).Text
                    extension = ".P2012Player"
                    ' Each file is named by the row's id column. CreateNew throws an IOException
                    ' if a file of that name already exists, so an export never overwrites one.
                    exportFile = exportFolder & playerId & extension
                    Dim BWriter As BinaryWriter = New BinaryWriter(File.Open(exportFile, FileMode.CreateNew))
                    BWriter.BaseStream.Seek(0, 0)
                    ' The file holds just the 224-byte block, so the name sits at byte 46, where
                    ' import reads it.
                    BWriter.Write(data)
                    BWriter.Close()
                Next
                ToolStripStatusLabel1.Text = "'" & i - 1 & "'  Player Exported !!!"
            End If
            If i = 1 Then
                firstIndex = ListView_Players.SelectedItems.Item(0).Text - 1
                tempPath = "Edit.bin.temp"
                Dim BReader As BinaryReader = New BinaryReader(File.Open(tempPath, FileMode.Open))
                BReader.BaseStream.Seek(((firstIndex * 228) + 1040), 0)
                Dim data() As Byte
                data = BReader.ReadBytes(224)
                BReader.Close()
                exportFolder = TextBox_ExportPlayerPath.Text & "\"
                playerId = ListView_Players.SelectedItems.Item(i - 1).SubItems.Item(2).Text
                extension = ".P2012Player"
                exportFile = exportFolder & playerId & extension
                Dim BWriter As BinaryWriter = New BinaryWriter(File.Open(exportFile, FileMode.CreateNew))
                BWriter.BaseStream.Seek(0, 0)
                BWriter.Write(data)
                BWriter.Close()
                ToolStripStatusLabel1.Text = "'1'  Player Exported !!!"
            End If
        End If
    End Sub

    Private Sub ListView_Players_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_Players.MouseClick
        ' Item 1 is enabled only when Copy has stored an index, and item 0 only when exactly one
        ' row is selected. The multi-select test comes last, so it overrides both; with no row
        ' selected, item 0 keeps its earlier state.
        If TextBox_Copying.Text = "" Then
            ContextMenuStrip1.Items.Item(1).Enabled = False
        End If

        If TextBox_Copying.Text <> "" Then
            ContextMenuStrip1.Items.Item(1).Enabled = True
        End If
        If ListView_Players.SelectedItems.Count = 1 Then
            ContextMenuStrip1.Items.Item(0).Enabled = True
        End If
        If ListView_Players.SelectedItems.Count > 1 Then
            ContextMenuStrip1.Items.Item(0).Enabled = False
            ContextMenuStrip1.Items.Item(1).Enabled = False
        End If
    End Sub

    Private Sub ImportPlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportPlayerToolStripMenuItem.Click
        Dim i As Integer
        i = ListView_Players.SelectedItems.Count
        ' As in export, i starts as the selection count and the For reuses it, ending at count+1,
        ' so the i = 1 branch below runs only for a single selection.
        If i > 1 Then
            FolderBrowserDialog2.ShowDialog()
            For i = 1 To i
                Dim importFolder, importFile, playerIndex, playerId, extension As String
                importFolder = FolderBrowserDialog2.SelectedPath & "\"
                playerIndex = ListView_Players.SelectedItems.Item(i - 1).Text - 1
                playerId = ListView_Players.SelectedItems.Item(i - 1).SubItems.Item(2).Text
                extension = ".P2012Player"
                ' Each row looks for the file export would write for its id; rows with no such
                ' file are left as they were.
                importFile = importFolder & playerId & extension
                Dim nameChars() As Char
                Dim data() As Byte
                Dim nameBytes() As Byte
                Dim BReader As BinaryReader
                Dim BWriter As BinaryWriter
                Dim tempPath As String
                If My.Computer.FileSystem.FileExists(importFile) Then
                    BReader = New BinaryReader(File.Open(importFile, FileMode.Open))
                    BReader.BaseStream.Seek(0, 0)
                    data = BReader.ReadBytes(224)
                    ' The name sits at byte 46 of the file, the same place it has inside a
                    ' record's block.
                    BReader.BaseStream.Seek(46, 0)
                    nameBytes = BReader.ReadBytes(26)
                    nameChars = System.Text.Encoding.ASCII.GetChars(nameBytes)
                    BReader.Close()
                    ListView_Players.SelectedItems.Item(i - 1).SubItems.Item(1).Text = New String(nameChars)
                    tempPath = "Edit.bin.temp"
                    BWriter = New BinaryWriter(File.Open(tempPath, FileMode.Open))
                    ' Only the 224-byte block is written, so the target record's id in the working
                    ' copy stays as it was.
                    BWriter.BaseStream.Seek(((playerIndex * 228) + 1040), 0)
                    BWriter.Write(data)
                    BWriter.Close()
                End If
            Next
            ' The count is the number of selected rows.
            ToolStripStatusLabel1.Text = "'" & i - 1 & "'  Player Imported !!!"
        End If
        If i = 1 Then
            Dim index As String
            index = ListView_Players.SelectedItems.Item(0).Text - 1
            ' The one-row path asks for a file rather than a folder. Only the first 224 bytes are
            ' used, and ReadBytes returns fewer from a shorter file, so fewer bytes get written.
            OpenFileDialog2.ShowDialog()
            Dim PathAndName As String = OpenFileDialog2.FileName
            If My.Computer.FileSystem.FileExists(PathAndName) Then
                Dim BReader As BinaryReader = New BinaryReader(File.Open(PathAndName, FileMode.Open))
                BReader.BaseStream.Seek(0, 0)
                Dim data() As Byte
                data = BReader.ReadBytes(224)
                BReader.BaseStream.Seek(46, 0)
                Dim nameBytes() As Byte
                nameBytes = BReader.ReadBytes(26)
                BReader.Close()
                Dim nameChars As Char()
                nameChars = System.Text.Encoding.ASCII.GetChars(nameBytes)
                ListView_Players.SelectedItems.Item(0).SubItems.Item(1).Text = New String(nameChars)
                Dim tempPath As String
                tempPath = "Edit.bin.temp"
                Dim BWriter As BinaryWriter = New BinaryWriter(File.Open(tempPath, FileMode.Open))
                BWriter.BaseStream.Seek(((index * 228) + 1040), 0)
                BWriter.Write(data)
                BWriter.Close()
                ToolStripStatusLabel1.Text = "'1'  Player Imported !!!"
            End If
        End If

    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim filePath As String
        Dim tempPath As String = "Edit.bin.temp"
        filePath = TextBox_Path.Text
        ' The whole working copy replaces the file named in TextBox_Path. ReadAllBytes needs the
        ' working copy not to be held open by a reader or writer.
        Dim data() As Byte = File.ReadAllBytes(tempPath)
        File.WriteAllBytes(filePath, data)
        ToolStripStatusLabel1.Text = "'" & filePath & "' Saved !!!"
    End Sub
    ''' <summary>
    ''' The header sorted on now. Its text carries a two-character "&gt; " or "&lt; " prefix, which
    ''' the next column click strips.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader
    Private Sub ListView_Players_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_Players.ColumnClick
        Dim new_sorting_column As ColumnHeader = ListView_Players.Columns(e.Column)
        Dim sort_order As System.Windows.Forms.SortOrder
        ' Clicking the sorted column again flips the order by its prefix, so "> Name" becomes
        ' descending and "< Name" ascending. A different column starts ascending.
        If m_SortingColumn Is Nothing Then
            sort_order = System.Windows.Forms.SortOrder.Ascending
        Else
            If new_sorting_column.Equals(m_SortingColumn) Then
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = System.Windows.Forms.SortOrder.Descending
                Else
                    sort_order = System.Windows.Forms.SortOrder.Ascending
                End If
            Else
                sort_order = System.Windows.Forms.SortOrder.Ascending
            End If

            ' Substring(2) strips the old prefix, turning "> Name" back into "Name" before a new
            ' prefix is added; otherwise each click would stack another one.
            m_SortingColumn.Text = _
              m_SortingColumn.Text.Substring(2)
        End If

        m_SortingColumn = new_sorting_column

        If sort_order = System.Windows.Forms.SortOrder.Ascending _
        Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' The sorter gets the column index and the order. The loaders set it back to Nothing so
        ' that new rows stay in record order.
        ListView_Players.ListViewItemSorter = New clsListviewSorter(e.Column, sort_order)
        ListView_Players.Sort()
    End Sub
End Class
