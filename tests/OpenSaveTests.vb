''' <summary>
''' Opens codeplug files built by the Codeplug helpers, checks the grid and which conversion item is
''' offered, and compares saved bytes with files built the same way. The marker at byte 293 decides
''' the offered conversion, and a save rewrites only the zone table.
''' </summary>
Public Class OpenSaveTests

    <Fact>
    Public Sub OpenListsNamedZonesInFileOrderAndOffersMD380Conversion()
        OnOwnThread(
            Sub()
                ShowMainWith(Sample())
                Dim form = My.Forms.Form1, grid = form.DataGridView1
                ' The empty slot 1 in the file gives no row, and column 0 numbers the rows 1 to 3
                ' rather than keeping their slot positions.
                Assert.Equal({"HOME", "TRAVEL", "LOCAL"}, Names())
                Assert.Equal({1, 2, 3}, Numbers())
                ' Cells 2 to 5 hold the channels; HOME's unused fourth cell shows 0.
                Assert.Equal({1, 2, 300, 0}, Enumerable.Range(2, 4).Select(Function(c) CInt(grid.Rows(0).Cells(c).Value)))
                Assert.True(form.SaveAsToolStripMenuItem.Enabled)
                Assert.True(form.ConvertToMD380ToolStripMenuItem.Available And form.ConvertToMD380ToolStripMenuItem.Enabled)
                Assert.False(form.ConvertToCS700ToolStripMenuItem.Available Or form.ConvertToCS700ToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenOfMD380FileOffersOnlyCS700AndCancelChangesNothing()
        OnOwnThread(
            Sub()
                Dim data = Make(MD380Marker)
                SetZone(data, 0, "HILL", 4)
                ShowMainWith(data)
                Dim form = My.Forms.Form1, read = form.codeplug
                Assert.True(form.ConvertToCS700ToolStripMenuItem.Available And form.ConvertToCS700ToolStripMenuItem.Enabled)
                Assert.False(form.ConvertToMD380ToolStripMenuItem.Available Or form.ConvertToMD380ToolStripMenuItem.Enabled)

                ' Cancelling the dialog keeps the same codeplug array, the same grid and the same
                ' conversion item.
                Answering(Sub() form.OpenToolStripMenuItem.PerformClick(), Press("Open Codeplug File", "Cancel"))
                Assert.Same(read, form.codeplug)
                Assert.Equal({"HILL"}, Names())
                Assert.True(form.ConvertToCS700ToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesGridIntoZoneTableAndKeepsEveryOtherByte()
        OnOwnThread(
            Sub()
                Dim data = Sample()
                ShowMainWith(data)
                Dim saved = SaveAs()
                Dim expected = Make(CS700Marker)
                ' Bytes outside the zone table are copied from the opened file. Inside it, rows
                ' are written to slots 0 to 2, with TRAVEL and LOCAL moved down a slot and slot 3
                ' left zero.
                Array.Copy(data, 0, expected, 0, ZoneStart)
                Array.Copy(data, ZoneEnd + 1, expected, ZoneEnd + 1, Size - ZoneEnd - 1)
                SetZone(expected, 0, "HOME", 1, 2, 300)
                SetZone(expected, 1, "TRAVEL", 3)
                SetZone(expected, 2, "LOCAL", 2, 1)
                Assert.Equal(expected, saved)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveZeroesRowsWithoutFirstChannelAndOverwritesLongerNames()
        OnOwnThread(
            Sub()
                Dim data = Make(CS700Marker)
                SetZone(data, 0, "MOUNTAINTOP", 7)
                SetZone(data, 1, "NOCHANNEL", 0, 5)
                SetZone(data, 2, "CITY", 8, 9)
                ShowMainWith(data)
                ' CITY moves from row 2 to row 0, pushing MOUNTAINTOP to row 1 and NOCHANNEL,
                ' whose first channel is 0, to row 2.
                SelectRow(2)
                My.Forms.Form1.MoveUpToolStripMenuItem1.PerformClick()
                My.Forms.Form1.MoveUpToolStripMenuItem1.PerformClick()
                Dim saved = SaveAs()
                Dim expected = CType(data.Clone(), Byte())
                SetZone(expected, 0, "CITY", 8, 9)
                SetZone(expected, 1, "MOUNTAINTOP", 7)
                ' SetZone clears all 64 bytes, so CITY's slot must lose MOUNTAINTOP's tail and
                ' NOCHANNEL's slot must be all zero.
                SetZone(expected, 2, "", 0)
                Assert.Equal(expected, saved)
            End Sub)
    End Sub

    <Fact>
    Public Sub ConvertSwitchesMarkerAndBandAndOffersTheReverse()
        OnOwnThread(
            Sub()
                ShowMainWith(Sample())
                Dim form = My.Forms.Form1
                form.ConvertToMD380ToolStripMenuItem.PerformClick()
                Assert.True(form.ConvertToCS700ToolStripMenuItem.Available And form.ConvertToCS700ToolStripMenuItem.Enabled)
                Assert.False(form.ConvertToMD380ToolStripMenuItem.Available Or form.ConvertToMD380ToolStripMenuItem.Enabled)
                Dim saved = SaveAs()
                Assert.Equal(MD380Marker, saved.Skip(293).Take(6))
                ' Make left byte 316 at 316 Mod 251 = 65, so the H here and the G after converting
                ' back are written by the conversions, not carried over.
                Assert.Equal(AscW("H"c), CInt(saved(316)))

                form.ConvertToCS700ToolStripMenuItem.PerformClick()
                ' Converting back is checked on the form's codeplug array without saving again.
                Assert.Equal(CS700Marker, form.codeplug.Skip(293).Take(6))
                Assert.Equal(AscW("G"c), CInt(form.codeplug(316)))
                Assert.True(form.ConvertToMD380ToolStripMenuItem.Available And form.ConvertToMD380ToolStripMenuItem.Enabled)
                Assert.False(form.ConvertToCS700ToolStripMenuItem.Available Or form.ConvertToCS700ToolStripMenuItem.Enabled)
            End Sub)
    End Sub
End Class
