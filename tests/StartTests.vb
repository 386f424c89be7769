
''' <summary>
''' Starts the whole application and opens Help &gt; About, answering the About box, the main window
''' and the Exit prompt in the order they appear.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsMainFormWithAboutAndEndsOnYes()
        OnOwnThread(
            Sub()
                Dim mainIsDefault = False, aboutText = ""
                ' The About box comes up before the main window, whose closing raises the Exit
                ' prompt; answering Yes ends the run.
                Answering(Sub() My.Application.Run(New String() {}),
                          OnWindow("About",
                                   Sub(f)
                                       aboutText = Find(Of Label)(f, Function(l) True).Text
                                       Find(Of Button)(f, Function(b) b.Text = "OK").PerformClick()
                                   End Sub),
                          OnWindow("Zone Manager",
                                   Sub(f)
                                       ' Checks that the shown main window is the default Form1
                                       ' instance.
                                       mainIsDefault = f Is My.Forms.Form1
                                       f.Close()
                                   End Sub),
                          Press("Exit", "Yes"))
                Assert.True(mainIsDefault)
                ' The About label holds the title and the version, so matching the version shows
                ' the label was filled in.
                Assert.Contains(My.Application.Info.Version.ToString, aboutText)
                Assert.True(My.Forms.Form1.IsDisposed OrElse Not My.Forms.Form1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpAboutOpensAboutModallyAndOkClosesIt()
        OnOwnThread(
            Sub()
                ShowMain()
                Dim modal = False
                Answering(Sub() My.Forms.Form1.AboutToolStripMenuItem.PerformClick(),
                          OnWindow("About",
                                   Sub(f)
                                       ' Modal is true only when the form was shown as a dialog.
                                       modal = f.Modal
                                       Find(Of Button)(f, Function(b) b.Text = "OK").PerformClick()
                                   End Sub))
                Assert.True(modal)
                Assert.False(My.Forms.Form2.Visible)
            End Sub)
    End Sub
End Class
