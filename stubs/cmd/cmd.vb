' Stand-in for Windows' cmd.exe, used by the RUN VIA CMD /C and /K actions (Main.Actions.vb), which
' start "cmd.exe" with "/C command" or "/K command". It runs the command after /C or /K through
' /bin/sh -c. Standard input, output and error are passed through (the child shares them), and
' the command's exit code becomes this program's exit code. There is no console window to keep
' open here, so /K ends like /C once the command is done.
Imports System.Collections.Generic
Imports System.Diagnostics

Module CmdStandIn

    Function Main(args As String()) As Integer
        Dim intStart As Integer = -1
        For i As Integer = 0 To args.Length - 1
            If args(i).ToUpper = "/C" Or args(i).ToUpper = "/K" Then
                intStart = i + 1
                Exit For
            End If
        Next
        ' Without /C or /K there is no command to run.
        If intStart = -1 Or intStart >= args.Length Then Return 0

        ' The arguments were split at spaces by the caller's runtime; parts that held spaces were
        ' quoted and are quoted again.
        Dim parts As New List(Of String)
        For i As Integer = intStart To args.Length - 1
            If args(i).Contains(" ") Or args(i).Contains(vbTab) Or args(i) = "" Then
                parts.Add("""" & args(i).Replace("""", "\""") & """")
            Else
                parts.Add(args(i))
            End If
        Next
        Dim strCommand As String = String.Join(" ", parts)

        Dim psi As New ProcessStartInfo("/bin/sh")
        psi.Arguments = "-c '" & strCommand.Replace("'", "'\''") & "'"
        psi.UseShellExecute = False
        Using p As Process = Process.Start(psi)
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function

End Module
