' Stand-in for Acrobat's PDF control (AxAcroPDFLib.AxAcroPDF) that Form2 hosts. It renders
' nothing: it shows which file it was given, or that it cannot open it.
Namespace AxAcroPDFLib

    Public Class AxAcroPDF
        Inherits Label

        Private srcFile As String

        Public Property src() As String
            Get
                Return srcFile
            End Get
            Set(ByVal value As String)
                srcFile = value
                If IO.File.Exists(value) Then
                    Text = "PDF: " & value
                Else
                    Text = "Cannot open " & value
                End If
            End Set
        End Property
    End Class
End Namespace
