Imports System.Diagnostics

' The host program (stubs/AcHost) runs suite commands typed on its standard input.
Public Class AcHostTests

    ''' <summary>The suite's output folder (the tests run from its tests subfolder).</summary>
    Friend Shared ReadOnly Property BinFolder As String
        Get
            ' BaseDirectory ends with a separator, so it is trimmed first; otherwise
            ' GetDirectoryName would return the tests folder itself instead of its parent
            ' (".../bin/tests/" becomes ".../bin/tests", then ".../bin").
            Return Path.GetDirectoryName(AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar))
        End Get
    End Property

    ''' <summary>Runs the host with the given arguments and input; returns its output.</summary>
    Friend Shared Function RunHost(arguments As String, input As String) As String
        Dim host As String = Path.Combine(BinFolder, "AcHost.exe")
        Dim psi As New ProcessStartInfo()
        ' On Unix the host is started through mono, with its quoted path as mono's first argument;
        ' in both branches "--no-dialogs" comes before the caller's arguments.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            psi.FileName = "mono"
            psi.Arguments = """" & host & """ --no-dialogs " & arguments
        Else
            psi.FileName = host
            psi.Arguments = "--no-dialogs " & arguments
        End If
        psi.WorkingDirectory = BinFolder
        ' Shell execution must be off for the three standard streams to be redirected.
        psi.UseShellExecute = False
        psi.RedirectStandardInput = True
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        Using p As Process = Process.Start(psi)
            ' Standard error is drained in the background before input is written and output read,
            ' so a full error pipe cannot block the host while the test waits on its output.
            Dim errors = p.StandardError.ReadToEndAsync()
            p.StandardInput.Write(input)
            ' Closing input marks its end, so the host stops reading commands and exits.
            p.StandardInput.Close()
            Dim output As String = p.StandardOutput.ReadToEnd()
            ' A host still running after 60 seconds fails the test instead of hanging it.
            Assert.True(p.WaitForExit(60000))
            Return output & errors.Result
        End Using
    End Function

    <Fact>
    Public Sub Host_RunsASuiteCommandFromStandardInput()
        ' Two commands, each ending in a line feed; only the second is unknown, so the last
        ' assertion shows the host went on reading after the first.
        Dim output As String = RunHost("""" & Path.Combine(BinFolder, "SSAcAppInterop.dll") & """", "SSMENUCUI" & vbLf & "NOSUCHCOMMAND" & vbLf)
        Assert.DoesNotContain("Cannot load", output)
        Assert.DoesNotContain("Unknown command ""SSMENUCUI""", output)
        Assert.DoesNotContain("; error", output)
        Assert.Contains("Unknown command ""NOSUCHCOMMAND""", output)
    End Sub
End Class
