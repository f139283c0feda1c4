''' <summary>
''' Checks Form1's load and its input boxes. With nothing saved, load writes and shows default name
''' and password; otherwise it shows the saved ones. It places the form bottom-left, keeps it on top
''' and shows a tray icon. Key presses pass only ASCII letters, digits and backspace, and the view
''' button toggles the password mask.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsAndWritesTheDefaultsWhenNothingIsSaved()
        Using form = StartForm1()
            Assert.Equal("Aldatra", form.wnameTxt.Text)
            Assert.Equal("12345678", form.passTxt.Text)
            Assert.Equal("Aldatra", File.ReadAllText(Path.Combine("bin", "wname.txt")))
            Assert.Equal("12345678", File.ReadAllText(Path.Combine("bin", "wpass.txt")))
            Assert.Equal({"mode=allow"}, State())
            ' The form sits at x 0 with its bottom on the working area's bottom, e.g. a form 300
            ' high in a 1040-high area gives y 740.
            Assert.Equal(New Point(0, Screen.PrimaryScreen.WorkingArea.Height - form.Height), form.Location)
            Assert.True(form.TopMost)
            Assert.True(form.NotifyIcon1.Visible)
            Assert.Equal("إخفاء Aldatra", form.ShowAlvitecToolStripMenuItem.Text)
            Assert.Equal("غير متصل", form.statusLbl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartShowsTheSavedNameAndPassword()
        Using form = StartForm1(Sub()
                                    File.WriteAllText(Path.Combine("bin", "wname.txt"), "HomeNet")
                                    File.WriteAllText(Path.Combine("bin", "wpass.txt"), "secret99")
                                End Sub)
            Assert.Equal("HomeNet", form.wnameTxt.Text)
            Assert.Equal("secret99", form.passTxt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypingLetsOnlyBackspaceLettersAndDigitsThrough()
        Using form = StartForm1()
            ' OnKeyPress is protected, so reflection calls it to raise KeyPress and then reads the
            ' handler's Handled flag.
            Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each box As TextBox In {form.wnameTxt, form.passTxt}
                ' ChrW(8) is backspace. The rest mixes allowed letters and digits with space,
                ' punctuation, an Arabic letter and a tatweel, all of which must be refused.
                For Each c As Char In ChrW(8) & "AZaz09 -_.@بـ"
                    Dim e As New KeyPressEventArgs(c)
                    onKeyPress.Invoke(box, {e})
                    ' Handled true means the character is swallowed, e.g. '-' is neither in
                    ' "AZaz09" nor backspace, so Handled must be true.
                    Assert.Equal("AZaz09".IndexOf(c) < 0 AndAlso c <> ChrW(8), e.Handled)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ViewShowsAndHidesThePassword()
        Using form = StartForm1()
            form.viewBtn.PerformClick()
            ' A PasswordChar of ChrW(0) shows the text unmasked.
            Assert.Equal(ChrW(0), form.passTxt.PasswordChar)
            Assert.Equal("إخفاء", form.viewBtn.Text)
            form.viewBtn.PerformClick()
            Assert.Equal("*"c, form.passTxt.PasswordChar)
            Assert.Equal("عرض", form.viewBtn.Text)
        End Using
    End Sub

End Class
