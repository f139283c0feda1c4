''' <summary>
''' Lets the user choose a help manual language and opens the matching PDF from the help folder
''' beside the executable. OK first tries Form2's embedded PDF control, then falls back to the
''' system's default PDF handler, and shows an error message if both fail.
''' </summary>
Public Class Dialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before any opening attempt, so the caller still receives OK when
        ' every attempt fails.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Try
            ' Throws when the Acrobat class cannot be created, which sends control to the system
            ' PDF reader fallback below.
            Dim acroApp As Object = CreateObject("AcroExch.App")
            ' Index 0 selects the Arabic manual and index 1 the English one; any other index opens
            ' nothing.
            If ComboBox1.SelectedIndex = 0 Then
                My.Forms.Form2.Show()
                My.Forms.Form2.AxAcroPDF1.src = My.Application.Info.DirectoryPath & "\help\manual-ar.pdf"
            ElseIf ComboBox1.SelectedIndex = 1 Then
                My.Forms.Form2.Show()
                My.Forms.Form2.AxAcroPDF1.src = My.Application.Info.DirectoryPath & "\help\manual-en.pdf"
            End If
        Catch ex As Exception
            ' Process.Start passes the path to the program associated with PDF files; a missing
            ' file or no association throws into the inner Catch.
            Try
                If ComboBox1.SelectedIndex = 0 Then
                    Process.Start(My.Application.Info.DirectoryPath & "\help\manual-ar.pdf")
                ElseIf ComboBox1.SelectedIndex = 1 Then
                    Process.Start(My.Application.Info.DirectoryPath & "\help\manual-en.pdf")
                End If
            Catch ex2 As Exception
                MessageBox.Show("الرجاء تثبيت برنامج Adobe Reader لفتح ملف المساعدة", " خطأ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Try
        ' The dialog closes on every path, including after the error message.
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Preselecting Arabic ensures OK always has index 0 or 1, since the DropDownList cannot be
        ' cleared.
        Me.ComboBox1.SelectedIndex = 0
    End Sub

End Class
