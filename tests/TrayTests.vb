Public Class TrayTests

    <Fact>
    Public Sub MinimizeHidesToTheTrayAndTheTrayShowsAndHidesAgain()
        Using form = StartForm1()
            'Mono raises Load again when showing re-creates the window, and as no virtual adapter
            'is seen here, checkVWifiInstalled would then end the program: set its flag as on a
            'machine that has the adapter
            GetType(Form1).GetField("isVwifiInstalled", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, True)
            Dim item = form.ShowAlvitecToolStripMenuItem
            form.minBtn.PerformClick()
            Assert.False(form.ShowInTaskbar)
            Assert.Equal("إظهار Aldatra", item.Text)
            item.PerformClick()
            Assert.True(form.ShowInTaskbar)
            Assert.Equal(FormWindowState.Normal, form.WindowState)
            Assert.Equal("إخفاء Aldatra", item.Text)
            item.PerformClick()
            Assert.False(form.ShowInTaskbar)
            Assert.Equal("إظهار Aldatra", item.Text)
            Assert.False(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ExitStopsTheNetworkAndEndsTheProgram()
        NewWorkdir()
        'the program started as its Main starts it, and ended by the tray menu's exit once it shows
        Dim form As Form1 = Nothing
        Dim program As New Threading.Thread(Sub()
                                                form = Aldatra.My.MyProject.Forms.Form1
                                                AddHandler form.Shown, Sub() form.ExitToolStripMenuItem.PerformClick()
                                                Aldatra.My.MyApplication.Main({})
                                            End Sub)
        program.Start()
        Assert.True(program.Join(30000), "the program kept running")
        Assert.True(form.IsDisposed)
        Assert.Equal({"status=stopped", "mode=disallow"}, State())
    End Sub

End Class
