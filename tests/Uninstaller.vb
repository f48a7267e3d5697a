Imports System.Text.RegularExpressions

''' <summary>
''' Runs the build's Uninstall.exe as a process of its own, as the first stage starts it: "/" and
''' the quoted install folder, on a copy of the build made for the run. Under Mono every control is
''' an X window named by its text, so xdotool reads and clicks them.
''' </summary>
Public MustInherit Class UninstallTest
    Implements IDisposable

    Protected Const Title As String = " Uninstall Známky 1.0.0"
    Protected Const RegPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Znamky"
    Protected Shared ReadOnly Build As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(New Uri(GetType(UninstallTest).Assembly.CodeBase).LocalPath), "..", "..", "..", "..", "bin"))
    Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "ZnamkyUninstall")
    Protected ReadOnly Install As String = Path.Combine(Root, "Znamky")
    Protected ReadOnly Home As String = Path.Combine(Root, "home")
    Private ReadOnly started As New List(Of Process)

    Protected Sub New()
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
        Directory.CreateDirectory(Path.Combine(Home, "Desktop"))
        Directory.CreateDirectory(Install)
        For Each built As String In Directory.GetFiles(Build)
            If Path.GetFileName(built) <> "Marks.xml" Then File.Copy(built, Path.Combine(Install, Path.GetFileName(built)))
        Next
    End Sub

    ''' <summary>
    ''' Starts a program of the build under Mono, with its own HOME.
    ''' </summary>
    Protected Function Run(ByVal exe As String, ByVal arguments As String, Optional ByVal lang As String = "C.UTF-8") As Process
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & arguments)
        info.UseShellExecute = False
        info.EnvironmentVariables("LANG") = lang
        info.EnvironmentVariables.Remove("LC_ALL")
        info.EnvironmentVariables("HOME") = Home
        Dim started As Process = Process.Start(info)
        Me.started.Add(started)
        Return started
    End Function

    Protected Function Start(Optional ByVal folder As String = Nothing, Optional ByVal lang As String = "C.UTF-8") As Process
        Return Run(Path.Combine(Build, "Uninstall.exe"), """/" & If(folder, Install) & """", lang)
    End Function

    Protected Shared Function Xdo(ByVal arguments As String) As String
        Using xdotool As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim output As String = xdotool.StandardOutput.ReadToEnd()
            xdotool.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>
    ''' The texts of the visible windows and controls, a line each.
    ''' </summary>
    Protected Shared Function Texts() As String()
        Return Xdo("search --onlyvisible --name . getwindowname %@").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) t.Trim(ChrW(13))).ToArray()
    End Function

    Protected Shared Function Shows(ByVal text As String) As Boolean
        Return Texts().Contains(text)
    End Function

    Protected Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If waited.Elapsed.TotalSeconds > seconds Then Return False
            Threading.Thread.Sleep(200)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' The visible window named text, waited for. xdotool matches bytes, so other than plain
    ''' letters its pattern takes any run, and the names found are compared whole.
    ''' </summary>
    Protected Shared Function Window(ByVal text As String) As String
        Dim pattern As String = "^" & Regex.Replace(text, "[^A-Za-z0-9 ]+", ".*") & "$"
        Dim found As String = Nothing
        WaitFor(Function()
                    found = Xdo("search --onlyvisible --name """ & pattern & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(id) Xdo("getwindowname " & id).TrimEnd(ChrW(10)) = text)
                    Return found IsNot Nothing
                End Function)
        If found IsNot Nothing Then Return found
        Throw New Xunit.Sdk.XunitException("No window shows " & text)
    End Function

    Protected Shared Sub Click(ByVal text As String, Optional ByVal x As Integer = 5, Optional ByVal y As Integer = 5)
        Xdo("mousemove --window " & Window(text) & " " & x & " " & y & " click 1")
        Threading.Thread.Sleep(300)
    End Sub

    ''' <summary>
    ''' The uninstall page's log, copied from its text box (its window keeps its first text) and read
    ''' back from the clipboard by xclip.
    ''' </summary>
    Protected Shared Function Log() As String
        Click("Copyright © 1997-2006  Tornetia Zenravel", 20, 20)
        Xdo("key ctrl+a ctrl+c")
        Threading.Thread.Sleep(300)
        Using xclip As Process = Process.Start(New ProcessStartInfo("xclip", "-o -selection clipboard") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text As String = xclip.StandardOutput.ReadToEnd()
            xclip.WaitForExit()
            Return text
        End Using
    End Function

    ''' <summary>
    ''' Asks the wizard's window to close, as its close box does.
    ''' </summary>
    Protected Shared Sub CloseWindow(ByVal text As String)
        Dim python As New ProcessStartInfo("/usr/bin/python3", "-c ""import sys; from Xlib import display, protocol, X; d = display.Display(); w = d.create_resource_object('window', int(sys.argv[1])); w.send_event(protocol.event.ClientMessage(window=w, client_type=d.intern_atom('WM_PROTOCOLS'), data=(32, [d.intern_atom('WM_DELETE_WINDOW'), X.CurrentTime, 0, 0, 0]))); d.flush()"" " & Window(text))
        python.UseShellExecute = False
        Process.Start(python).WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each running As Process In started
            If Not running.HasExited Then running.Kill()
            running.WaitForExit()
        Next
        ' A killed uninstaller leaves its message in the shared memory.
        Dim memory As New ZnamkySpace.SharedMemory
        memory.Open("NORNENEX")
        memory.ResetMemory()
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(RegPath, False)
        Directory.Delete(Root, True)
    End Sub
End Class
