' Stand-in for the Windows shell (Shell.Application) and its Network Connections folder (49).
' The connections are the lines of connections.txt in the working directory; setting an item's
' Name rewrites its line.
Namespace Shell32

    <ProgId("Shell.Application")>
    Public Class Shell
        Public Function [Namespace](ByVal folder As Integer) As Folder
            If folder = 49 Then Return New Folder()
            Return Nothing
        End Function
    End Class

    Public Class Folder
        Friend Const ConnectionsFile As String = "connections.txt"

        Public Function Items() As List(Of FolderItem)
            Dim list As New List(Of FolderItem)
            If IO.File.Exists(ConnectionsFile) Then
                For i As Integer = 0 To IO.File.ReadAllLines(ConnectionsFile).Length - 1
                    list.Add(New FolderItem(i))
                Next
            End If
            Return list
        End Function
    End Class

    Public Class FolderItem
        Private ReadOnly line As Integer

        Friend Sub New(ByVal line As Integer)
            Me.line = line
        End Sub

        Public Property Name() As String
            Get
                Return IO.File.ReadAllLines(Folder.ConnectionsFile)(line)
            End Get
            Set(ByVal value As String)
                Dim lines() As String = IO.File.ReadAllLines(Folder.ConnectionsFile)
                lines(line) = value
                IO.File.WriteAllLines(Folder.ConnectionsFile, lines)
            End Set
        End Property
    End Class
End Namespace
