''' <summary>
''' Opens a sample file and reaches the channel-order window by the Edit menu, a right click on a
''' row header and a double click on a zone. Each test answers the window by its zone-name title and
''' reads its grid through ChannelNames. Button 3 closes the window, and buttons 2 and 1 move a
''' channel down and up.
''' </summary>
Public Class ChannelOrderTests

    Private Shared Function ChannelNames(f As Form) As String()
        ' Counts every row, so the exact lists asserted below show this grid has no new-entry row.
        Dim grid = DirectCast(f, Form3).DataGridView1
        Return Enumerable.Range(0, grid.RowCount).Select(Function(r) CStr(grid.Rows(r).Cells(1).Value)).ToArray()
    End Function

    ' HOME's second slot is empty here, so grid rows 1 and 2 come from the zone's third and fourth
    ' channel cells.
    <Fact>
    Public Sub EditChannelOrderListsNamesAndMovesChannelsInTheZoneButNotPastTheFirst()
        OnOwnThread(
            Sub()
                Dim data = Sample()
                SetZone(data, 0, "HOME", 1, 0, 2, 300)
                ShowMainWith(data)
                Dim form = My.Forms.Form1
                Dim shown As String() = Nothing, afterDown As String() = Nothing, afterUp As String() = Nothing
                ' Main-grid row 0, cells 2 to 5, hold HOME's channel numbers; reading them while
                ' the order window is still open shows that moves reach the zone at once.
                Dim channels = Function() Enumerable.Range(2, 4).Select(Function(c) CInt(form.DataGridView1.Rows(0).Cells(c).Value)).ToArray()
                Dim afterDownInZone As Integer() = Nothing
                SelectRow(0)
                Answering(Sub() form.EditChannelOrderToolStripMenuItem.PerformClick(),
                          OnWindow("HOME",
                                   Sub(f)
                                       Dim order = DirectCast(f, Form3)
                                       shown = ChannelNames(f)
                                       ' Moving BRAVO down swaps it with ZULU; in the zone, 2 and
                                       ' 300 trade cells 4 and 5 while the empty cell 3 stays put,
                                       ' giving 1, 0, 300, 2.
                                       order.DataGridView1.CurrentCell = order.DataGridView1(0, 1)
                                       order.Button2.PerformClick()
                                       afterDown = ChannelNames(f)
                                       afterDownInZone = channels()
                                       ' The first up press puts ZULU on top, making the zone 300,
                                       ' 0, 1, 2; the second finds it at row 0 and changes
                                       ' nothing.
                                       order.DataGridView1.CurrentCell = order.DataGridView1(0, 1)
                                       order.Button1.PerformClick()
                                       order.Button1.PerformClick()
                                       afterUp = ChannelNames(f)
                                       order.Button3.PerformClick()
                                   End Sub))
                Assert.Equal({"ALPHA", "BRAVO", "ZULU"}, shown)
                Assert.Equal({"ALPHA", "ZULU", "BRAVO"}, afterDown)
                Assert.Equal({1, 0, 300, 2}, afterDownInZone)
                Assert.Equal({"ZULU", "ALPHA", "BRAVO"}, afterUp)
                Assert.False(My.Forms.Form3.Visible)
                Dim saved = SaveAs()
                ' 300 is 44 + 1 × 256, so slot 0's channel bytes, low byte first, read 300, 0, 1,
                ' 2.
                Assert.Equal(New Byte() {44, 1, 0, 0, 1, 0, 2, 0}, saved.Skip(ZoneStart + 32).Take(8))
            End Sub)
    End Sub

    ' Mono's DataGridView raises neither RowHeaderMouseClick nor CellContentDoubleClick, so these
    ' two call the grid's own raising methods, as a click does under Windows.
    <Fact>
    Public Sub RightClickOnRowHeaderShowsRowMenuForThatRow()
        OnOwnThread(
            Sub()
                ShowMainWith(Sample())
                Dim form = My.Forms.Form1, grid = form.DataGridView1, menuShown = False, shown As String() = Nothing
                SelectRow(0)
                GetType(DataGridView).GetMethod("OnRowHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(grid, {New DataGridViewCellMouseEventArgs(-1, 2, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))})
                Assert.Equal(2, grid.CurrentRow.Index)
                menuShown = form.ContextMenuStrip1.Visible
                Answering(Sub() form.EditChannelOrderToolStripMenuItem1.PerformClick(),
                          OnWindow("LOCAL",
                                   Sub(f)
                                       shown = ChannelNames(f)
                                       DirectCast(f, Form3).Button3.PerformClick()
                                   End Sub))
                ' The menu is closed before the asserts so that a failing one does not leave it
                ' open.
                form.ContextMenuStrip1.Close()
                Assert.True(menuShown)
                Assert.Equal({"BRAVO", "ALPHA"}, shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickOnZoneOpensChannelOrderEachTimeForTheCurrentZone()
        OnOwnThread(
            Sub()
                ShowMainWith(Sample())
                Dim grid = My.Forms.Form1.DataGridView1, titles As New List(Of String)
                Dim raise = GetType(DataGridView).GetMethod("OnCellContentDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                For Each row In {0, 1}
                    SelectRow(row)
                    ' Column 1 is the zone name; the empty file slot gives no row, so row 1 is
                    ' TRAVEL, and each double click opens a window for its own row.
                    Answering(Sub() raise.Invoke(grid, {New DataGridViewCellEventArgs(1, row)}),
                              OnWindow(If(row = 0, "HOME", "TRAVEL"),
                                       Sub(f)
                                           titles.Add(f.Text & ":" & String.Join(",", ChannelNames(f)))
                                           DirectCast(f, Form3).Button3.PerformClick()
                                       End Sub))
                Next
                Assert.Equal({"HOME:ALPHA,BRAVO,ZULU", "TRAVEL:CHARLIE"}, titles)
            End Sub)
    End Sub
End Class
