' Replaces an installed clock executable with the embedded one when installtype is 1. The caller
' sets path and installtype before the form loads. Load ensures the local data folders and
' terminates running processes named like the target file. A background thread then deletes the
' old file, writes the new bytes, starts it and ends the updater.
Imports System.IO
Imports System.Diagnostics.Process
Imports System.Threading

Public Class Updater
    ''' <summary>
    ''' Full path of the executable to replace; Load and UpdateClock both depend on it.
    ''' </summary>
    Public path As String = Nothing
    ''' <summary>
    ''' Nothing for an Integer is 0, so nothing happens unless the caller sets 1.
    ''' </summary>
    Public installtype As Integer = Nothing

    Private Sub Update_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If installtype = 1 Then
            If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\La Alrito") Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\La Alrito")
            End If

            If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\La Alrito\VALNORO Clock") Then
                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\La Alrito\VALNORO Clock")
            End If

            ProgressBar1.Value = 2

            Dim finfo As New FileInfo(path)
            ' Only the file name is matched, e.g. clock.exe from C:\X\clock.exe.
            KillProcessToContinue(finfo.Name)
        End If
    End Sub

    Public Sub KillProcessToContinue(ByVal ProcessName As String)
        Try
            Dim objWMIService As Object
            Dim objItems As Object
            Dim objItem As Object
            Dim strWMIQuery As String

            objWMIService = GetObject("winmgmts:root\cimv2")
            ' Backslashes and single quotes are escaped so the name fits inside the quoted WQL
            ' literal.
            strWMIQuery = "select * from win32_process where name='" & ProcessName.Replace("\", "\\").Replace("'", "\'") & "'"
            objItems = objWMIService.ExecQuery(strWMIQuery)

            For Each objItem In objItems
                objItem.Terminate()
            Next
            objWMIService = Nothing
        Catch
        End Try


        ' WMI failures are swallowed and the update thread starts regardless.
        Dim thread As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf UpdateClock))
        thread.Start()

    End Sub

    Public Sub UpdateClock()
        Try

            If installtype = 1 Then

                ' Invoke runs the progress update on the UI thread, as this code runs on the
                ' worker thread.
                Me.Invoke(Sub()
                              ProgressBar1.Value = 20
                          End Sub)

                File.Delete(path)

                Me.Invoke(Sub()
                              ProgressBar1.Value = 40
                          End Sub)

                My.Computer.FileSystem.WriteAllBytes(path, My.Resources.LM_Clock, False)

                Me.Invoke(Sub()
                              ProgressBar1.Value = 100
                          End Sub)
                Dim clock As New Process
                clock.StartInfo.FileName = path
                clock.Start()
                End
            End If

        Catch ex As Exception
            ' Delete, write or start failures are shown and the updater stays open.
            MsgBox("error" & vbCrLf & ex.Message)

        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        End
    End Sub
End Class
