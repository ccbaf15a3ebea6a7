' Each job ends the program with End, so these tests drive the built program as a user does: mono
' on its exe, on the X display that the test command opens, its windows found and clicked through
' xdotool. They share one display and the update ends every clock.exe, so they run one at a time.
Public Class ProgramTests
    Implements IDisposable

    Private Shared ReadOnly Output As New DirectoryInfo(AppContext.BaseDirectory.TrimEnd("/"c))
    Private Shared ReadOnly Root As String = Output.Parent.Parent.Parent.Parent.FullName
    Private Shared ReadOnly Program As String = Path.Combine(Root, "src", "bin", Output.Parent.Name, "net48", "LMClockUpdater.exe")
    Private Shared ReadOnly StandInClock As Byte() = File.ReadAllBytes(Path.Combine(Root, "stubs", "clock", "bin", "clock.exe"))
    Private Const InstalledClock As String = "VALNORO Clock.clock\.exe"

    ' Mono's LocalApplicationData is XDG_DATA_HOME.
    Private ReadOnly dataHome As String = Directory.CreateTempSubdirectory().FullName
    Private ReadOnly ownClock As String = dataHome & "/clock\.exe"
    Private ReadOnly started As New List(Of Process)

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim clocks = Pids(InstalledClock).Concat(Pids(ownClock)).Select(AddressOf Process.GetProcessById)
        For Each running In started.Concat(clocks).ToArray()
            running.Kill()
            running.WaitForExit()
        Next
        Directory.Delete(dataHome, True)
    End Sub

    <Theory>
    <InlineData()>
    <InlineData("/no/such/clock.exe")>
    <InlineData("/tmp")>
    Public Sub WelcomeWindowShowsWhenNotGivenAClockFile(ParamArray args As String())
        Dim updater = Start(Program, args)
        Find("^VALNORO Clock$", topLevel:=True)
        Find("^Installer$")
        Thread.Sleep(1000)
        Assert.False(updater.HasExited)
        Assert.Empty(Directory.GetFileSystemEntries(dataHome))
    End Sub

    <Fact>
    Public Sub InstallerButtonInstallsAndStartsTheClock()
        ' Mono's ProgramFilesX86 is empty, so the install folder is at the root.
        If Directory.Exists("/VALNORO Clock") Then Directory.Delete("/VALNORO Clock", True)
        Try
            Dim updater = Start(Program)
            Click("^Installer$")
            Assert.True(updater.WaitForExit(30000))
            Assert.True(Directory.Exists(Path.Combine(dataHome, "La Alrito", "VALNORO Clock")))
            Assert.Equal(StandInClock, File.ReadAllBytes("/VALNORO Clock/clock.exe"))
            Assert.NotEmpty(Pids(InstalledClock))
        Finally
            If Directory.Exists("/VALNORO Clock") Then Directory.Delete("/VALNORO Clock", True)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateEndsTheRunningClockReplacesItAndStartsIt()
        Dim clock = Path.Combine(dataHome, "clock.exe")
        File.WriteAllBytes(clock, StandInClock.Concat(New Byte() {0, 1, 2}).ToArray())
        Dim oldClock = Start(clock)
        Assert.True(Until(Function() Pids(ownClock).Length = 1))

        Dim updater = Start(Program, clock)
        Assert.True(updater.WaitForExit(30000))
        Assert.True(oldClock.WaitForExit(5000))
        Assert.Equal(StandInClock, File.ReadAllBytes(clock))
        Assert.NotEmpty(Pids(ownClock))
        Assert.True(Directory.Exists(Path.Combine(dataHome, "La Alrito", "VALNORO Clock")))
    End Sub

    <Fact>
    Public Sub AnnulerLeavesAFailedUpdate()
        ' /proc/version exists and cannot be deleted, so the update fails with its message box.
        Dim updater = Start(Program, "/proc/version")
        Dim box = Find("^LMClockUpdater$", topLevel:=True)
        Find("^OK$")
        Assert.False(updater.HasExited)
        ' Mono paints the box's text itself: a box wider than the word "error" needs shows the reason.
        Dim width = Xdotool("getwindowgeometry", "--shell", box).Single(Function(line) line.StartsWith("WIDTH="))
        Assert.True(Integer.Parse(width.Substring(6)) > 200, width)
        Xdotool("windowraise", box)
        Click("^OK$")
        Xdotool("windowraise", Find("jour$", topLevel:=True))
        Click("^Annuler$")
        Assert.True(updater.WaitForExit(30000))
    End Sub

    Private Function Start(file As String, ParamArray args As String()) As Process
        Dim info As New ProcessStartInfo("mono", {file}.Concat(args))
        info.Environment("MONO_IOMAP") = "all"
        info.Environment("XDG_DATA_HOME") = dataHome
        started.Add(Process.Start(info))
        Return started.Last()
    End Function

    Private Shared Function Run(command As String, ParamArray args As String()) As String()
        Dim info As New ProcessStartInfo(command, args) With {.RedirectStandardOutput = True}
        Using running = Process.Start(info)
            Dim lines = running.StandardOutput.ReadToEnd().Split(ChrW(10), StringSplitOptions.RemoveEmptyEntries)
            running.WaitForExit()
            Return lines
        End Using
    End Function

    Private Shared Function Xdotool(ParamArray args As String()) As String()
        Return Run("xdotool", args)
    End Function

    ' The ids of the processes whose command line matches the pattern.
    Private Shared Function Pids(pattern As String) As Integer()
        Return Run("pgrep", "-f", pattern).Select(AddressOf Integer.Parse).ToArray()
    End Function

    Private Shared Function Until(condition As Func(Of Boolean)) As Boolean
        For attempt = 1 To 100
            If condition() Then Return True
            Thread.Sleep(300)
        Next
        Return False
    End Function

    ' The first window whose name matches the pattern, once the program has shown it.
    Private Shared Function Find(name As String, Optional topLevel As Boolean = False) As String
        Dim found As String() = {}
        Dim search = If(topLevel, {"search", "--maxdepth", "1", "--name", name}, {"search", "--name", name})
        Assert.True(Until(Function()
                              found = Xdotool(search)
                              Return found.Length > 0
                          End Function), "no window " & name)
        Return found(0)
    End Function

    Private Shared Sub Click(control As String)
        Xdotool("mousemove", "--window", Find(control), "10", "10", "click", "1")
    End Sub
End Class
