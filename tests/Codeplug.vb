''' <summary>
''' Builds codeplug files as the radio's software writes them, and opens and saves them through
''' Form1's File menu as a user would.
''' </summary>
Friend Module Codeplug
    Friend Const Size = 262709, ZoneStart = 84997, ZoneEnd = 100996, ChannelNames = 127045
    Friend ReadOnly CS700Marker As Byte() = {AscW("D"c), AscW("6"c), AscW("8"c), AscW("0"c), 0, 255}
    Friend ReadOnly MD380Marker As Byte() = {AscW("D"c), AscW("R"c), AscW("7"c), AscW("8"c), AscW("0"c), 0}

    ''' <summary>A file with the given marker whose bytes outside the zone table all differ.</summary>
    Friend Function Make(marker As Byte()) As Byte()
        Dim data(Size - 1) As Byte
        For i = 0 To Size - 1
            If i < ZoneStart OrElse i > ZoneEnd Then data(i) = CByte(i Mod 251)
        Next
        Array.Copy(marker, 0, data, 293, 6)
        Return data
    End Function

    Friend Sub SetZone(data As Byte(), slot As Integer, name As String, ParamArray channels() As Integer)
        Dim at = ZoneStart + slot * 64
        Array.Clear(data, at, 64)
        For i = 0 To name.Length - 1
            data(at + 2 * i) = CByte(AscW(name(i)))
        Next
        For i = 0 To channels.Length - 1
            data(at + 32 + 2 * i) = CByte(channels(i) And 255)
            data(at + 33 + 2 * i) = CByte(channels(i) >> 8)
        Next
    End Sub

    Friend Sub SetChannel(data As Byte(), number As Integer, name As String)
        Dim at = ChannelNames + (number - 1) * 64
        Array.Clear(data, at, 32)
        For i = 0 To name.Length - 1
            data(at + 2 * i) = CByte(AscW(name(i)))
        Next
    End Sub

    ''' <summary>
    ''' A CS700 file with zones HOME (channels 1, 2, 300), an empty slot, TRAVEL (3) and LOCAL
    ''' (2, 1), and the names of those channels.
    ''' </summary>
    Friend Function Sample() As Byte()
        Dim data = Make(CS700Marker)
        SetZone(data, 0, "HOME", 1, 2, 300)
        SetZone(data, 2, "TRAVEL", 3)
        SetZone(data, 3, "LOCAL", 2, 1)
        SetChannel(data, 1, "ALPHA")
        SetChannel(data, 2, "BRAVO")
        SetChannel(data, 3, "CHARLIE")
        SetChannel(data, 300, "ZULU")
        Return data
    End Function

    Friend Function TempFile(Optional data As Byte() = Nothing) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".rdt")
        If data IsNot Nothing Then IO.File.WriteAllBytes(path, data)
        Return path
    End Function

    ''' <summary>Types path into Mono's file dialog and clicks its Open or Save button.</summary>
    Friend Function Choose(title As String, path As String) As Answer
        Return OnWindow(title,
            Sub(f)
                Find(Of ComboBox)(f, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                Find(Of Button)(f, Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save").PerformClick()
            End Sub)
    End Function

    ''' <summary>Shows the main form and opens data with File > Open Codeplug.</summary>
    Friend Sub ShowMainWith(data As Byte())
        ShowMain()
        Dim path = TempFile(data)
        Answering(Sub() My.Forms.Form1.OpenToolStripMenuItem.PerformClick(), Choose("Open Codeplug File", path))
        IO.File.Delete(path)
    End Sub

    ''' <summary>Saves with File > Save Codeplug as, and returns the bytes written.</summary>
    Friend Function SaveAs() As Byte()
        Dim path = TempFile()
        Answering(Sub() My.Forms.Form1.SaveAsToolStripMenuItem.PerformClick(), Choose("Save Codeplug File", path))
        Dim saved = IO.File.ReadAllBytes(path)
        IO.File.Delete(path)
        Return saved
    End Function

    ''' <summary>Column 1 (name) of each zone row, the grid's new-entry row left out.</summary>
    Friend Function Names() As String()
        Dim grid = My.Forms.Form1.DataGridView1
        Return Enumerable.Range(0, grid.RowCount - 1).Select(Function(r) CStr(grid.Rows(r).Cells(1).Value)).ToArray()
    End Function

    ''' <summary>Column 0 (No.) of each zone row.</summary>
    Friend Function Numbers() As Integer()
        Dim grid = My.Forms.Form1.DataGridView1
        Return Enumerable.Range(0, grid.RowCount - 1).Select(Function(r) CInt(grid.Rows(r).Cells(0).Value)).ToArray()
    End Function

    Friend Sub SelectRow(row As Integer)
        My.Forms.Form1.DataGridView1.CurrentCell = My.Forms.Form1.DataGridView1(1, row)
    End Sub
End Module
