''' <summary>
''' Shows the channels of the zone selected in Form1's grid and lets the user reorder them. On Shown
''' it reads Form1's current row and lists each nonzero code from cells 2 to 17 under a name read
''' from Form1.codeplug. It also records in zonecell which Form1 cell each list row came from.
''' Moveup and Movedown swap two adjacent list rows and the same two cells in Form1's row, then
''' renumber the list, so every reorder is written straight into Form1.
''' </summary>
Public Class Form3
    Dim zonename, zonerow
    ' The zone cell that each grid row came from, as empty slots get no grid row.
    Dim zonecell(15)

    Private Sub Form3_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        zonerow = Form1.DataGridView1.CurrentRow.Index
        zonename = Form1.DataGridView1.Rows(zonerow).Cells(1).Value
        Me.Text = zonename
        DataGridView1.Rows.Clear()
        For i = 0 To 15
            Dim code = Form1.DataGridView1.Rows(zonerow).Cells(2 + i).Value
            ' A zero code is an empty slot and gets no list row, so a list row index can differ
            ' from its zone cell.
            If (code > 0) Then
                Dim name = getchanname(code)
                ' RowCount read before the Add equals the index the new row will get.
                zonecell(DataGridView1.RowCount) = 2 + i
                DataGridView1.Rows.Add(DataGridView1.RowCount + 1, name)
            End If
        Next
    End Sub

    Private Function getchanname(ByVal i As Integer) As String
        ' Codes start at 1, and each code's name starts 64 bytes after the previous one's, reading
        ' every second byte 16 times; code 3 reads 127173, 127175 and so on.
        i = i - 1
        Dim name = ""
        For k = 0 To 15
            ' Zero bytes are skipped rather than ending the name.
            If Form1.codeplug(127045 + i * 64 + k * 2) > 0 Then
                name = name + Chr(Form1.codeplug(127045 + i * 64 + k * 2))
            End If
        Next
        getchanname = name
    End Function

    Private Sub Moveup()
        Dim i
        Dim x = DataGridView1.CurrentRow.Index
        Dim temp
        If x > 0 And x < DataGridView1.RowCount Then
            ' Column 0 holds the position number, so it gets swapped too and updaterowcount
            ' rewrites it afterwards.
            For i = 0 To 1
                temp = DataGridView1.Rows(x - 1).Cells(i).value
                DataGridView1.Rows(x - 1).Cells(i).value = DataGridView1.Rows(x).Cells(i).value
                DataGridView1.Rows(x).Cells(i).value = temp
            Next
            ' Grid row x pairs with zone cell zonecell(x), so this swaps the same two channels in
            ' Form1's row.
            temp = Form1.DataGridView1.Rows(zonerow).Cells(zonecell(x - 1)).value
            Form1.DataGridView1.Rows(zonerow).Cells(zonecell(x - 1)).value = Form1.DataGridView1.Rows(zonerow).Cells(zonecell(x)).value
            Form1.DataGridView1.Rows(zonerow).Cells(zonecell(x)).value = temp

            ' Moving the selection along keeps repeated clicks moving the same channel.
            Me.DataGridView1.CurrentCell = Me.DataGridView1(0, x - 1)

            updaterowcount()
        End If

    End Sub
    Private Sub Movedown()
        Dim i
        Dim x = DataGridView1.CurrentRow.Index
        Dim temp
        ' x < 15 keeps x+1 within the 16 entries of zonecell.
        If x < 15 And x < DataGridView1.RowCount - 1 Then

            For i = 0 To 1

                temp = DataGridView1.Rows(x + 1).Cells(i).value
                DataGridView1.Rows(x + 1).Cells(i).value = DataGridView1.Rows(x).Cells(i).value
                DataGridView1.Rows(x).Cells(i).value = temp

            Next
            temp = Form1.DataGridView1.Rows(zonerow).Cells(zonecell(x + 1)).value
            Form1.DataGridView1.Rows(zonerow).Cells(zonecell(x + 1)).value = Form1.DataGridView1.Rows(zonerow).Cells(zonecell(x)).value
            Form1.DataGridView1.Rows(zonerow).Cells(zonecell(x)).value = temp

            Me.DataGridView1.CurrentCell = Me.DataGridView1(0, x + 1)

            updaterowcount()
        End If
    End Sub

    Private Sub updaterowcount()
        Dim max = DataGridView1.RowCount - 1
        ' The cap matches the 16 zone slots.
        If max > 15 Then
            max = 15
        End If
        For i = 0 To max
            Me.DataGridView1.Rows(i).Cells(0).Value = i + 1
        Next

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call Moveup()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call Movedown()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
