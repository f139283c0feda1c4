''' <summary>
''' Checks that loading Form1 renames only the hosted network's entry in connections.txt and leaves
''' other connections' names alone, and that the network-connections button runs without throwing.
''' </summary>
Public Class ShellTests

    <Fact>
    Public Sub StartRenamesOnlyTheHostedNetworksConnection()
        Using StartForm1()
            Assert.Equal({"Aldatra Connection"}, File.ReadAllLines("connections.txt"))
        End Using
        Using StartForm1(Sub() File.WriteAllLines("connections.txt", {"Local Area Connection", "Home Wi-Fi"}))
            Assert.Equal({"Local Area Connection", "Home Wi-Fi"}, File.ReadAllLines("connections.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub NetworkConnectionsOpensThePanel()
        Using form = StartForm1()
            form.netViewBtn.PerformClick()
        End Using
    End Sub

End Class
