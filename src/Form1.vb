''' <summary>
''' Reads command-line arguments at startup and passes any existing folder or file path to Updater;
''' a file path also opens Updater and hides this form.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each arg As String In My.Application.CommandLineArgs
            If System.IO.Directory.Exists(arg) Then
                ' A folder only records the path, so this form stays visible.
                Updater.path = arg
            ElseIf System.IO.File.Exists(arg) Then
                Updater.path = arg
                Updater.installtype = 1
                Updater.Show()
                Me.Hide()
                Me.Opacity = 0
                Me.ShowInTaskbar = False
            End If
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Install.Show()
    End Sub
End Class
