''' <summary>
''' Checks Form1's help features. Both the About button and the About menu item open AboutBox1,
''' which shows the product name and version, and its OK button closes it. The manual button and the
''' Help menu open Dialog1, where OK opens Form2 on the chosen language's PDF and Cancel opens
''' nothing.
''' </summary>
Public Class HelpTests

    <Fact>
    Public Sub AboutShowsTheProductAndItsVersionAndOkClosesIt()
        Using form = StartForm1()
            ' Each opener is tried in turn, and OK must close the modal box, or Answer would not
            ' return and the loop would stall.
            For Each open As Action In {Sub() form.aboutBtn.PerformClick(), Sub() form.AboutAlvitecToolStripMenuItem.PerformClick()}
                Dim shown As String = Nothing
                Answer(Of AboutBox1)(open, Sub(box)
                                               shown = box.LabelProductName.Text & " / " & box.LabelVersion.Text
                                               box.OKButton.PerformClick()
                                           End Sub)
                Assert.Equal("Aldatra / الإصدار 1.0.0.0", shown)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ManualShowsTheChosenLanguagesPdfAndCancelOpensNothing()
        Using form = StartForm1()
            For Each language In {"ar", "en"}
                form.manualBtn.PerformClick()
                Dim dialog = Application.OpenForms.OfType(Of Dialog1)().Single()
                ' Every opening starts at index 0, even after English was chosen on the previous
                ' pass.
                Assert.Equal(0, dialog.ComboBox1.SelectedIndex)
                ' Index 0 gives the "ar" manual and index 1 the "en" one.
                If language = "en" Then dialog.ComboBox1.SelectedIndex = 1
                ' An empty list means pressing OK raised no message box.
                Assert.Empty(MessageBoxes(Sub() dialog.OK_Button.PerformClick()))
                Dim viewer = Application.OpenForms.OfType(Of Form2)().Single()
                Assert.EndsWith("\help\manual-" & language & ".pdf", viewer.AxAcroPDF1.src)
                Assert.True(File.Exists(viewer.AxAcroPDF1.src))
                ' Closing the viewer lets the next pass's Single() find only the new Form2.
                viewer.Close()
            Next
            form.HelpToolStripMenuItem.PerformClick()
            Application.OpenForms.OfType(Of Dialog1)().Single().Cancel_Button.PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of Dialog1)())
            Assert.Empty(Application.OpenForms.OfType(Of Form2)())
        End Using
    End Sub

End Class
