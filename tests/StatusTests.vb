''' <summary>
''' Checks the internet status. While an HTTP server answers on the http_proxy port, refresh shows
''' connected in green and IsConnectionAvailable returns True. Once the server is disposed, they
''' show not connected in orange-red and return False.
''' </summary>
Public Class StatusTests

    <Fact>
    Public Sub RefreshShowsWhetherTheInternetAnswers()
        Using form = StartForm1()
            Using New Internet()
                form.refreshBtn.PerformClick()
                Assert.Equal("متصل", form.intStatusLbl.Text)
                Assert.Equal(Color.Green, form.intStatusLbl.ForeColor)
            End Using
            form.refreshBtn.PerformClick()
            Assert.Equal("غير متصل", form.intStatusLbl.Text)
            Assert.Equal(Color.OrangeRed, form.intStatusLbl.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub IsConnectionAvailableTellsWhetherTheHttpRequestIsAnswered()
        ' The form is created but never shown, so Load does not run before the check.
        Using form As New Form1()
            Using New Internet()
                Assert.True(form.IsConnectionAvailable())
            End Using
            Assert.False(form.IsConnectionAvailable())
        End Using
    End Sub

End Class
