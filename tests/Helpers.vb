<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared by the tests: a made-up Edit.bin in a fresh current folder, and answers to the modal
''' dialogs that Form1's handlers open.
''' </summary>
Module Helpers
    Public Const Rows As Integer = 8171

    ' Ids of different lengths, so that their text order is not their value order.
    Function IdOf(ByVal row As Integer) As Integer
        Return (row * 7919) Mod 100000 + 1
    End Function

    Function PlayerName(ByVal row As Integer) As String
        Return Chr(65 + (row * 7) Mod 26) & row
    End Function

    ''' <summary>
    ''' Makes a fresh temporary folder the current directory and writes Edit.bin there: list row r
    ''' has its id at r*228+1036, its 224-byte block at r*228+1040 and its name at r*228+1086.
    ''' </summary>
    Function MakeEditBin() As String
        Directory.SetCurrentDirectory(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName)
        Dim data(1036 + Rows * 228 - 1) As Byte
        For r As Integer = 0 To Rows - 1
            BitConverter.GetBytes(IdOf(r)).CopyTo(data, r * 228 + 1036)
            For k As Integer = 0 To 223
                data(r * 228 + 1040 + k) = CByte((r + k) Mod 256)
            Next
            Text.Encoding.ASCII.GetBytes(PlayerName(r).PadRight(26, ChrW(0))).CopyTo(data, r * 228 + 1086)
        Next
        File.WriteAllBytes("Edit.bin", data)
        Return Path.GetFullPath("Edit.bin")
    End Function

    Function Block(ByVal data() As Byte, ByVal row As Integer) As Byte()
        Return data.Skip(row * 228 + 1040).Take(224).ToArray()
    End Function

    ''' <summary>
    ''' Runs the action, and clicks the button of this text on the newest open form, the modal
    ''' dialog that the action opens. Returns whether that dialog came.
    ''' </summary>
    Function Answer(ByVal buttonText As String, ByVal action As Action) As Boolean
        Dim timer As New Timer With {.Interval = 300}
        Dim answered As Boolean
        AddHandler timer.Tick, Sub()
                                   Dim button As Button = FindButton(Application.OpenForms(Application.OpenForms.Count - 1), buttonText)
                                   If button IsNot Nothing Then
                                       timer.Stop()
                                       answered = True
                                       button.PerformClick()
                                   End If
                               End Sub
        timer.Start()
        action()
        timer.Stop()
        Return answered
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal buttonText As String) As Button
        For Each child As Control In parent.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = buttonText Then Return child
            Dim found As Button = FindButton(child, buttonText)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Form1, shown, with the file loaded through the EDIT.bin button.</summary>
    Function LoadedForm(ByVal filePath As String) As Form1
        Dim form As New Form1
        form.Show()
        form.OpenFileDialog1.FileName = filePath
        Answer("Open", AddressOf form.Button2.PerformClick)
        Return form
    End Function

    ''' <summary>Raises a protected event handler of the list, such as a header or mouse click.</summary>
    Sub Raise(ByVal form As Form1, ByVal handler As String, ByVal args As EventArgs)
        GetType(ListView).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.ListView_Players, {args})
    End Sub

    Sub SelectRows(ByVal form As Form1, ByVal ParamArray positions() As Integer)
        form.ListView_Players.SelectedItems.Clear()
        For Each position As Integer In positions
            form.ListView_Players.Items(position).Selected = True
        Next
    End Sub
End Module
