' Installs the clock when the form loads: it ensures a nested folder under the user's local
' application data, creates the install folder under 32-bit Program Files, writes the embedded
' clock executable there, starts it and ends the installer. The progress bar moves at each step.
Imports System.IO
Imports System.Diagnostics.Process
Public Class Install

    ''' <summary>
    ''' Install folder; the executable path is this plus \clock.exe.
    ''' </summary>
    Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) & "\VALNORO Clock"
    Private Sub Install_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\La Alrito") Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\La Alrito")
        End If

        If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\La Alrito\VALNORO Clock") Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\La Alrito\VALNORO Clock")
        End If

        ProgressBar1.Value = 10

        Me.Invoke(Sub()
                      ProgressBar1.Value = 20
                  End Sub)

        If Not Directory.Exists(path) Then
            Directory.CreateDirectory(path)
        End If

        Me.Invoke(Sub()
                      ProgressBar1.Value = 40
                  End Sub)

        ' False overwrites any existing clock.exe instead of appending.
        My.Computer.FileSystem.WriteAllBytes(path & "\clock.exe", My.Resources.LM_Clock, False)
        Me.Invoke(Sub()
                      ProgressBar1.Value = 100
                  End Sub)
        Dim clock As New Process
        clock.StartInfo.FileName = path & "\clock.exe"
        ' End then terminates the installer's process at once, leaving the clock running.
        clock.Start()
        End
    End Sub
    Sub install()

    End Sub
End Class
