''' <summary>
''' Drives the main grid's zone editing through its menu items, checking names, column 0's
''' renumbering and the current row after moves, blank inserts, copy, cut, paste and delete. The
''' other tests check that presses at the top, on the new-entry row or at 250 rows change nothing.
''' </summary>
Public Class EditTests

    <Fact>
    Public Sub EditMenuMovesInsertsCutsCopiesPastesAndDeletesZones()
        OnOwnThread(
            Sub()
                ShowMainWith(Sample())
                Dim form = My.Forms.Form1, grid = form.DataGridView1
                SelectRow(1)
                ' Moving TRAVEL up swaps it with HOME and the current row follows it to 0; moving
                ' down undoes both.
                form.MoveUpToolStripMenuItem1.PerformClick()
                Assert.Equal({"TRAVEL", "HOME", "LOCAL"}, Names())
                Assert.Equal(0, grid.CurrentRow.Index)
                form.MoveDownToolStripMenuItem1.PerformClick()
                Assert.Equal({"HOME", "TRAVEL", "LOCAL"}, Names())
                Assert.Equal(1, grid.CurrentRow.Index)

                ' The blank row has no name, and column 0 is renumbered from 1 in row order.
                form.InsertBlankAboveToolStripMenuItem1.PerformClick()
                Assert.Equal({"HOME", Nothing, "TRAVEL", "LOCAL"}, Names())
                Assert.Equal({1, 2, 3, 4}, Numbers())
                SelectRow(0)
                form.CopyToolStripMenuItem1.PerformClick()
                Assert.True(form.PasteOverToolStripMenuItem.Enabled And form.PasteAboveToolStripMenuItem.Enabled)
                Assert.True(form.PasteOverToolStripMenuItem1.Enabled And form.PasteAboveToolStripMenuItem1.Enabled)
                SelectRow(3)
                form.PasteAboveToolStripMenuItem1.PerformClick()
                Assert.Equal({"HOME", Nothing, "TRAVEL", "HOME", "LOCAL"}, Names())
                Assert.Equal({1, 2, 3, 4, 5}, Numbers())
                ' Cells 2 to 4 of the pasted HOME hold 1, 2, 300, so its third channel came along
                ' with the name.
                Assert.Equal(300, CInt(grid.Rows(3).Cells(4).Value))

                SelectRow(2)
                form.CutToolStripMenuItem1.PerformClick()
                Assert.Equal({"HOME", Nothing, "HOME", "LOCAL"}, Names())
                Assert.Equal({1, 2, 3, 4}, Numbers())
                SelectRow(1)
                ' The cut TRAVEL row, with its name and channel 3, is pasted over the blank row 1.
                form.PasteOverToolStripMenuItem1.PerformClick()
                Assert.Equal({"HOME", "TRAVEL", "HOME", "LOCAL"}, Names())
                Assert.Equal(3, CInt(grid.Rows(1).Cells(2).Value))
                SelectRow(2)
                form.DeleteToolStripMenuItem1.PerformClick()
                Assert.Equal({"HOME", "TRAVEL", "LOCAL"}, Names())
                Assert.Equal({1, 2, 3}, Numbers())
            End Sub)
    End Sub

    <Fact>
    Public Sub MistakesAtTheEdgesChangeNothing()
        OnOwnThread(
            Sub()
                ShowMainWith(Sample())
                Dim form = My.Forms.Form1, grid = form.DataGridView1
                SelectRow(0)
                form.MoveUpToolStripMenuItem1.PerformClick()
                ' NewRowIndex is the grid's empty entry row, 3 here; RowCount 4 counts it with the
                ' three zones.
                SelectRow(grid.NewRowIndex)
                form.DeleteToolStripMenuItem1.PerformClick()
                form.CutToolStripMenuItem1.PerformClick()
                form.MoveDownToolStripMenuItem1.PerformClick()
                Assert.Equal({"HOME", "TRAVEL", "LOCAL"}, Names())
                Assert.Equal(4, grid.RowCount)
                ' Paste stays disabled because the cut on the new-entry row did not enable it, and
                ' each test starts with fresh forms.
                Assert.False(form.PasteAboveToolStripMenuItem1.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub InsertAndPasteAboveStopAt250Rows()
        OnOwnThread(
            Sub()
                Dim data = Make(CS700Marker)
                For slot = 0 To 248
                    SetZone(data, slot, "Z" & slot, slot + 1)
                Next
                ShowMainWith(data)
                Dim form = My.Forms.Form1, grid = form.DataGridView1
                ' 249 zones plus the new-entry row make 250 rows, so copy-paste and blank insert
                ' above row 5 are both refused and Z5 stays in place.
                Assert.Equal(250, grid.RowCount)
                SelectRow(5)
                form.CopyToolStripMenuItem1.PerformClick()
                form.PasteAboveToolStripMenuItem1.PerformClick()
                form.InsertBlankAboveToolStripMenuItem1.PerformClick()
                Assert.Equal(250, grid.RowCount)
                Assert.Equal("Z5", grid.Rows(5).Cells(1).Value)
            End Sub)
    End Sub
End Class
