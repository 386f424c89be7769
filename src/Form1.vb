''' <summary>
''' Loads a binary file into the byte array codeplug and shows 250 fixed 64-byte records, beginning
''' at offset zonestart, as rows in DataGridView1; each record holds a name and sixteen 16-bit
''' numbers. Opening a file runs FillGrid to decode the records into rows. The row commands (move,
''' insert, cut, copy, paste, delete) then work only on the grid, share the copy buffer and renumber
''' column 0 after each change. Save As runs ReadGrid to encode the rows back into the same array
''' before writing all of it, so bytes outside the records pass through unchanged. A six-byte tag at
''' offset typestart decides which of the two conversion menu items is offered, and each conversion
''' rewrites that tag and the byte at Bandstart in memory only.
''' </summary>
Public Class Form1
    Public Const channelstart = 127013
    Const contactstart = 24997
    Const groupstart = &HEE45
    ''' <summary>
    ''' First byte of record 0; with a 64-byte stride up to 100933 there are (100933 - 84997) / 64 +
    ''' 1 = 250 records, which matches the 250-row cap used by the row commands.
    ''' </summary>
    Const zonestart = 84997
    ''' <summary>
    ''' Start of a six-byte tag at offsets 293 to 298; the literal offsets 294 to 298 used below
    ''' continue it.
    ''' </summary>
    Const typestart = 293
    Const Bandstart = 316
    ''' <summary>
    ''' Clipboard shared by Copyrow, Cut, Overwrite and Above; only indices 0 to 17 are used, one
    ''' per grid column.
    ''' </summary>
    Dim copy(18) As Object

    ''' <summary>
    ''' Whole file as read from disk, edited in place; it stays Nothing until a file is opened, and
    ''' ReadGrid and the conversion handlers index into it directly.
    ''' </summary>
    Public codeplug() As Byte


    ''' <summary>
    ''' Encodes grid row n into record n, so rows are packed from the first record and every record
    ''' past the last row is zeroed.
    ''' </summary>
    Private Sub ReadGrid()
        Dim line As Object
        Dim buffer As String = ""
        Dim data(16) As Object
        line = 0
        Dim z As Integer
        For z = zonestart To 100933 Step 64

            If line < DataGridView1.RowCount Then
                ' A row whose first number (column 2) is not above zero is written as an all-zero
                ' record even if it has a name.
                If DataGridView1.Rows(line).Cells(2).Value > 0 Then
                    buffer = DataGridView1.Rows(line).Cells(1).Value
                    Dim c As Object
                    For c = 0 To 15 Step 1
                        data(c) = DataGridView1.Rows(line).Cells.Item(c + 2).Value
                    Next
                Else
                    buffer = ""
                End If
            Else
                buffer = ""
            End If

            Dim i As Object
            If Len(buffer) > 0 Then
                For i = 0 To (Len(buffer) - 1) Step 1
                    ' Each name character takes two bytes, character code then 0, so a
                    ' 16-character name fills bytes 0 to 31.
                    codeplug(z + (2 * i)) = Asc(Mid(buffer, i + 1, 1))
                    codeplug(z + (2 * i) + 1) = 0
                Next
                ' Zero-pads the name area after the last character up to byte 31.
                For i = (Len(buffer) * 2) To 31 Step 1
                    codeplug(z + i) = 0
                Next

                For i = 0 To 15 Step 1
                    ' Stores each number little-endian at bytes 32 to 63; for 291 (0x0123) the low
                    ' byte is 35 and the high byte is 1.
                    codeplug(z + 33 + (i * 2)) = (data(i) And 65280) / 256
                    codeplug(z + 32 + (i * 2)) = data(i) And 255
                Next
            Else
                For i = 0 To 63 Step 1
                    codeplug(z + i) = 0
                Next
            End If
            line = line + 1
        Next

    End Sub


    ''' <summary>
    ''' Decodes every record into a row but adds only records whose name is non-empty, so empty
    ''' records in the middle are dropped; after a save, ReadGrid packs the remaining rows to the
    ''' front.
    ''' </summary>
    Private Sub FillGrid()
        Dim buffer As String = ""
        Dim data(16) As Object
        DataGridView1.Rows.Clear()
        Dim z As Integer
        For z = zonestart To 100933 Step 64
            buffer = ""
            Dim c As Object
            ' Reads only the even bytes 0 to 30 and skips zero bytes rather than stopping at them,
            ' so a name is the low byte of each of its 16 slots.
            For c = z To z + 30 Step 2
                If (codeplug(c) > 0) Then buffer = buffer & Chr(codeplug(c))

            Next
            For c = 0 To 15 Step 1
                ' Rebuilds each number as low + high * 256; bytes 35 and 1 give 291.
                data(c) = codeplug(z + 32 + (c * 2)) + (codeplug(z + 33 + (c * 2)) * 256)
            Next
            ' Column 0 gets the current row count, which is the new row's 0-based index, while
            ' updaterowcount numbers rows from 1.
            If Len(buffer) > 0 Then DataGridView1.Rows.Add(DataGridView1.RowCount, buffer, data(0), data(1), data(2), data(3), data(4), data(5), data(6), data(7), data(8), data(9), data(10), data(11), data(12), data(13), data(14), data(15))
        Next
    End Sub


    Private Sub DataGridView1_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        Form3.ShowDialog()
    End Sub


    Private Sub DataGridView1_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Makes the clicked row current so the context menu commands, which all act on
            ' CurrentRow, apply to it.
            DataGridView1.CurrentCell = DataGridView1(0, e.RowIndex)
            ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
        End If

    End Sub

    ''' <summary>
    ''' Writes 1-based numbers into column 0 for at most the first 250 rows (indices 0 to 249).
    ''' </summary>
    Private Sub updaterowcount()
        Dim i, maxx As Object
        maxx = DataGridView1.RowCount - 1
        If maxx > 249 Then maxx = 249
        For i = 0 To maxx Step 1
            DataGridView1.Rows(i).Cells(0).Value = i + 1
        Next i

    End Sub


    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        ' Renumbers as soon as any cell enters edit mode, so a row the user starts typing into
        ' gets its number.
        updaterowcount()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        OpenFileDialog1.Filter = "codeplug Files|*.rdt"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim filename = OpenFileDialog1.FileName
            codeplug = My.Computer.FileSystem.ReadAllBytes(filename)
            FillGrid()
            SaveAsToolStripMenuItem.Enabled = True


            ' This tag offers only the first conversion item; the next check offers only the other
            ' one, and if neither matches, both items keep their earlier state.
            If (codeplug(typestart) = Asc("D") And codeplug(294) = Asc("6") And codeplug(295) = Asc("8") And codeplug(296) = Asc("0") And codeplug(297) = 0 And codeplug(298) = 255) Then
                ConvertToMD380ToolStripMenuItem.Enabled = True
                ConvertToCS700ToolStripMenuItem.Enabled = False
                ConvertToMD380ToolStripMenuItem.Visible = True
                ConvertToCS700ToolStripMenuItem.Visible = False
            End If


            If (codeplug(typestart) = Asc("D") And codeplug(294) = Asc("R") And codeplug(295) = Asc("7") And codeplug(296) = Asc("8") And codeplug(297) = Asc("0") And codeplug(298) = 0) Then
                ConvertToMD380ToolStripMenuItem.Enabled = False
                ConvertToCS700ToolStripMenuItem.Enabled = True
                ConvertToMD380ToolStripMenuItem.Visible = False
                ConvertToCS700ToolStripMenuItem.Visible = True
            End If


        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveFileDialog1.Filter = "codeplug Files|*.rdt"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim filename = SaveFileDialog1.FileName
            ' The grid must be encoded back into codeplug before writing, or edits made in the
            ' grid would not reach the file.
            ReadGrid()
            My.Computer.FileSystem.WriteAllBytes(filename, codeplug, False)
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim Button As DialogResult
        ' Open the message box.
        Button = MessageBox.Show("Do you really want to exit?" & ControlChars.NewLine & "Make sure you have saved your changes first.", _
                "Exit", MessageBoxButtons.YesNo)
        If Button = DialogResult.Yes Then
            End
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Delete()
    End Sub

    Private Sub Delete()
        Dim i As Object
        i = DataGridView1.CurrentRow.Index
        ' The last grid row is never removed, and a grid with a single row is left untouched.
        If DataGridView1.RowCount > 1 And i < DataGridView1.RowCount - 1 Then
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
            updaterowcount()
        End If
    End Sub

    Private Sub InsertAboveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertAboveToolStripMenuItem.Click
        Insertblank()
    End Sub

    Private Sub Insertblank()
        ' Inserting is refused once the grid holds 250 rows, the number of records ReadGrid can
        ' store.
        If (DataGridView1.RowCount < 250) Then
            DataGridView1.Rows.Insert(DataGridView1.CurrentRow.Index, 1)
            updaterowcount()
        End If
    End Sub

    Private Sub MoveUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpToolStripMenuItem.Click
        Moveup()
    End Sub

    Private Sub Moveup()
        Dim c, i, temp As Object
        i = DataGridView1.CurrentRow.Index
        ' Swaps all 18 cells with the row above; the first row cannot move up and the last row is
        ' never moved.
        If (i > 0 And i < DataGridView1.RowCount - 1) Then
            For c = 0 To 17 Step 1
                temp = DataGridView1.Rows(i - 1).Cells.Item(c).value
                DataGridView1.Rows(i - 1).Cells.Item(c).value = DataGridView1.Rows(i).Cells.Item(c).value
                DataGridView1.Rows(i).Cells.Item(c).value = temp
            Next
            ' The selection follows the moved row, so repeated clicks keep moving the same entry.
            DataGridView1.CurrentCell = DataGridView1(0, i - 1)
            updaterowcount()
        End If


    End Sub

    Private Sub MoveDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownToolStripMenuItem.Click
        Movedown()
    End Sub

    Private Sub Movedown()
        Dim c, i, temp As Object
        i = DataGridView1.CurrentRow.Index
        ' Requires i < RowCount - 2 so that the row below is never the last grid row; i < 249
        ' keeps the row within the 250 records.
        If (i < 249 And i < DataGridView1.RowCount - 2) Then
            For c = 0 To 17 Step 1
                temp = DataGridView1.Rows(i + 1).Cells.Item(c).value
                DataGridView1.Rows(i + 1).Cells.Item(c).value = DataGridView1.Rows(i).Cells.Item(c).value
                DataGridView1.Rows(i).Cells.Item(c).value = temp
            Next
            DataGridView1.CurrentCell = DataGridView1(0, i + 1)
            updaterowcount()
        End If
    End Sub


    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Copyrow()
    End Sub

    ''' <summary>
    ''' Copies all 18 cell values, row number included, into copy and enables both pairs of paste
    ''' items, one in each menu.
    ''' </summary>
    Private Sub Copyrow()
        Dim c, i As Object
        i = DataGridView1.CurrentRow.Index
        For c = 0 To 17 Step 1
            copy(c) = DataGridView1.Rows(i).Cells.Item(c).value
        Next
        PasteOverToolStripMenuItem.Enabled = True
        PasteAboveToolStripMenuItem.Enabled = True
        PasteOverToolStripMenuItem1.Enabled = True
        PasteAboveToolStripMenuItem1.Enabled = True
    End Sub


    Private Sub PasteOverToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteOverToolStripMenuItem.Click
        Overwrite()
    End Sub

    Private Sub Overwrite()
        Dim c, i As Object
        i = DataGridView1.CurrentRow.Index
        For c = 0 To 17 Step 1
            DataGridView1.Rows(i).Cells.Item(c).value = copy(c)
        Next
        ' Renumbering is needed because the pasted column 0 still holds the number of the row that
        ' was copied.
        updaterowcount()
    End Sub

    Private Sub PasteAboveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteAboveToolStripMenuItem.Click
        Above()
    End Sub

    Private Sub Above()
        Dim c, i As Object
        If (DataGridView1.RowCount < 250) Then
            i = DataGridView1.CurrentRow.Index
            ' Inserts a blank row at the current index, which pushes the current row down so the
            ' paste lands above it.
            DataGridView1.Rows.Insert(i, 1)
            updaterowcount()
            For c = 0 To 17 Step 1
                DataGridView1.Rows(i).Cells.Item(c).value = copy(c)
            Next
            ' The second renumbering replaces the copied row number that the loop above wrote into
            ' column 0.
            updaterowcount()
        End If
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        Cut()
    End Sub

    Private Sub Cut()
        Dim c, i As Object
        i = DataGridView1.CurrentRow.Index
        ' Uses the same guard as Delete, so a row that cannot be deleted is not copied either and
        ' the clipboard keeps its old contents.
        If DataGridView1.RowCount > 1 And i < DataGridView1.RowCount - 1 Then
            For c = 0 To 17 Step 1
                copy(c) = DataGridView1.Rows(i).Cells.Item(c).value
            Next
            PasteOverToolStripMenuItem.Enabled = True
            PasteAboveToolStripMenuItem.Enabled = True
            PasteOverToolStripMenuItem1.Enabled = True
            PasteAboveToolStripMenuItem1.Enabled = True
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
            updaterowcount()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Form2.ShowDialog()
    End Sub

    Private Sub MoveUpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpToolStripMenuItem1.Click
        Moveup()
    End Sub

    Private Sub MoveDownToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownToolStripMenuItem1.Click
        Movedown()
    End Sub

    Private Sub InsertBlankAboveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertBlankAboveToolStripMenuItem1.Click
        Insertblank()
    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        Cut()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        Copyrow()
    End Sub

    Private Sub PasteOverToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteOverToolStripMenuItem1.Click
        Overwrite()
    End Sub

    Private Sub PasteAboveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteAboveToolStripMenuItem1.Click
        Above()
    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        Delete()
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Button As DialogResult
        ' Open the message box.
        Button = MessageBox.Show("Do you really want to exit?" & ControlChars.NewLine & "Make sure you have saved your changes first.", _
                "Exit", MessageBoxButtons.YesNo)
        If Button = Windows.Forms.DialogResult.No Then
            ' Answering No cancels the close; Yes lets it go on without saving.
            e.Cancel = True
        End If
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shows Form2 modally each time this form first appears; the About item opens the same
        ' form.
        Form2.ShowDialog()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ConvertToMD380ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertToMD380ToolStripMenuItem.Click


        ' Overwrites the six-byte tag with the pattern that the second check in the Open handler
        ' looks for and sets the byte at Bandstart; nothing reaches disk until Save As.
        codeplug(typestart) = Asc("D")
        codeplug(294) = Asc("R")
        codeplug(295) = Asc("7")
        codeplug(296) = Asc("8")
        codeplug(297) = Asc("0")
        codeplug(298) = 0
        codeplug(Bandstart) = Asc("H")
        ' Swaps which conversion item is offered so that the next click converts back.
        ConvertToMD380ToolStripMenuItem.Enabled = False
        ConvertToCS700ToolStripMenuItem.Enabled = True
        ConvertToMD380ToolStripMenuItem.Visible = False
        ConvertToCS700ToolStripMenuItem.Visible = True

    End Sub


    Private Sub ConvertToCS700ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertToCS700ToolStripMenuItem.Click
        ' Restores the tag pattern that the first check in the Open handler looks for and sets a
        ' different byte at Bandstart, then offers the opposite conversion.
        codeplug(typestart) = Asc("D")
        codeplug(294) = Asc("6")
        codeplug(295) = Asc("8")
        codeplug(296) = Asc("0")
        codeplug(297) = 0
        codeplug(298) = 255
        codeplug(Bandstart) = Asc("G")
        ConvertToMD380ToolStripMenuItem.Enabled = True
        ConvertToCS700ToolStripMenuItem.Enabled = False
        ConvertToMD380ToolStripMenuItem.Visible = True
        ConvertToCS700ToolStripMenuItem.Visible = False
    End Sub

    Private Sub EditChannelOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditChannelOrderToolStripMenuItem.Click
        Form3.ShowDialog()
    End Sub

    Private Sub EditChannelOrderToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditChannelOrderToolStripMenuItem1.Click
        Form3.ShowDialog()
    End Sub
End Class
