''' <summary>
''' Both File &gt; Exit and closing the main form ask in an Exit window, and answering No leaves the
''' form open and undisposed.
''' </summary>
Public Class ExitTests

    <Fact>
    Public Sub ExitAndClosingAskFirstAndNoKeepsTheProgramOpen()
        OnOwnThread(
            Sub()
                ShowMain()
                Dim form = My.Forms.Form1
                Answering(Sub() form.ExitToolStripMenuItem.PerformClick(), Press("Exit", "No"))
                Assert.True(form.Visible)
                Answering(Sub() form.Close(), Press("Exit", "No"))
                Assert.True(form.Visible)
                Assert.False(form.IsDisposed)
            End Sub)
    End Sub
End Class
