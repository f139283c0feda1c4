''' <summary>
''' Exercises Form1's start/stop button against the scripts under bin, reading what they record
''' through State(). Starting saves the filtered name and password to bin files before the scripts
''' run. Stopping records status=stopped and resets the labels. Bad input is refused before anything
''' is written. A script that cannot run gives an error box and leaves the button enabled.
''' </summary>
Public Class HotspotTests

    <Fact>
    Public Sub StartSavesTheSettingsAndStartsTheHostedNetwork()
        Using form = StartForm1()
            form.wnameTxt.Text = "My Net-1"
            form.passTxt.Text = "pass word1"
            Dim boxes = MessageBoxes(Sub() form.startBtn.PerformClick())
            ' Characters other than letters and digits are dropped: "My Net-1" becomes "MyNet1"
            ' and "pass word1" becomes "password1".
            Assert.Equal("MyNet1", File.ReadAllText(Path.Combine("bin", "wname.txt")))
            Assert.Equal("password1", File.ReadAllText(Path.Combine("bin", "wpass.txt")))
            ' mode=allow is already there from loading the form, and the start appends key, ssid
            ' and status in that order.
            Assert.Equal({"mode=allow", "key=password1", "ssid=MyNet1", "status=started"}, State())
            'no virtual adapter is seen here, so the code's own error box follows
            Assert.Equal("خطأ: حدث خطأ أثناء تشغيل الشبكة", boxes.Single().Split(ChrW(13), ChrW(10))(0))
            Assert.Equal("تشغيل الشبكة", form.startBtn.Text)
            Assert.True(form.startBtn.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartRefusesAnEmptyNameOrAShortPasswordAndSavesNothing()
        Using form = StartForm1()
            form.wnameTxt.Text = ""
            ' The password still holds its valid default, so only the empty name can cause this
            ' refusal.
            Assert.StartsWith("خطأ في اسم الشبكة: ", MessageBoxes(Sub() form.startBtn.PerformClick()).Single())
            form.wnameTxt.Text = "HomeNet"
            ' Seven characters is refused while the eight-character default passes, so eight is
            ' the shortest password accepted.
            form.passTxt.Text = "1234567"
            Assert.StartsWith("خطأ في كلمة المرور: ", MessageBoxes(Sub() form.startBtn.PerformClick()).Single())
            ' The files still hold the defaults written on load, and State shows no start reached
            ' the scripts.
            Assert.Equal("Aldatra", File.ReadAllText(Path.Combine("bin", "wname.txt")))
            Assert.Equal("12345678", File.ReadAllText(Path.Combine("bin", "wpass.txt")))
            Assert.Equal({"mode=allow"}, State())
        End Using
    End Sub

    <Fact>
    Public Sub StopStopsTheHostedNetworkAndUpdatesTheStatus()
        Using form = StartForm1()
            'the text that updateNetworksStatus sets while the virtual adapter is up
            form.startBtn.Text = "إيقاف الشبكة"
            Assert.Empty(MessageBoxes(Sub() form.startBtn.PerformClick()))
            Assert.Equal("status=stopped", State().Last())
            Assert.Equal("تشغيل الشبكة", form.startBtn.Text)
            Assert.Equal("غير متصل", form.statusLbl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartOrStopWhoseScriptCannotRunSaysSoAndLeavesTheButtonUsable()
        Using form = StartForm1()
            For Each script In {"start.bat", "stop.bat"}
                File.Delete(Path.Combine("bin", script))
                ' Giving the button its stop text sends the click down the stop branch, so each
                ' script's failure is met on its own path.
                If script = "stop.bat" Then form.startBtn.Text = "إيقاف الشبكة"
                Assert.StartsWith(" Error: ", MessageBoxes(Sub() form.startBtn.PerformClick()).Single())
                Assert.True(form.startBtn.Enabled)
                Assert.Equal("غير متصل", form.statusLbl.Text)
            Next
        End Using
    End Sub

End Class
