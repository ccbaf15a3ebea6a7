' Stand-in for Windows Management Instrumentation, which these machines lack: under Mono, Visual
' Basic's GetObject fails for a "winmgmts:" moniker. This module, in the global namespace, binds the
' updater's unqualified GetObject call before the Microsoft.VisualBasic import does, and answers its
' one query, the running processes of a name, from /proc. Other paths go on to Visual Basic's own.
Namespace Global

    Public Module WmiStandIn
        Public Function GetObject(PathName As String) As Object
            If PathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then Return New WmiService()
            Return Interaction.GetObject(PathName)
        End Function
    End Module

    Public Class WmiService
        ' "select * from win32_process where name='…'": the processes running now whose program file has
        ' that name (with the \\ and \' escapes undone), compared without regard to case as WQL does.
        Public Function ExecQuery(query As String) As List(Of WmiProcess)
            Dim name = Regex.Match(query, "where name='((?:[^'\\]|\\.)*)'", RegexOptions.IgnoreCase).Groups(1).Value
            name = Regex.Replace(name, "\\(.)", "$1")
            Dim found As New List(Of WmiProcess)
            For Each p In Process.GetProcesses()
                If String.Equals(ProgramName(p.Id), name, StringComparison.OrdinalIgnoreCase) Then found.Add(New WmiProcess(p))
            Next
            Return found
        End Function

        ' The file name of the program a process runs, from its command line: for mono, the first
        ' argument after mono's own options. A path started through MONO_IOMAP can keep its backslashes.
        Private Shared Function ProgramName(id As Integer) As String
            Dim args As String()
            Try
                args = File.ReadAllText("/proc/" & id & "/cmdline").Split(ChrW(0))
            Catch
                Return Nothing ' the process has ended, or its command line cannot be read
            End Try
            Dim program = FileName(args(0))
            If program = "mono" OrElse program.StartsWith("mono-") Then
                program = FileName(If(args.Skip(1).FirstOrDefault(Function(a) Not a.StartsWith("-")), ""))
            End If
            Return program
        End Function

        Private Shared Function FileName(path As String) As String
            Return path.Substring(path.LastIndexOfAny({"/"c, "\"c}) + 1)
        End Function
    End Class

    Public Class WmiProcess
        Private ReadOnly process As Process

        Public Sub New(process As Process)
            Me.process = process
        End Sub

        Public Sub Terminate()
            process.Kill()
        End Sub
    End Class
End Namespace
