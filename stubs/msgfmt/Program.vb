' Stand-in for GNU gettext's msgfmt.exe for Windows, which the program unpacks from its resources
' and runs to compile a .po into a .mo. It hands its arguments to Debian's msgfmt (package
' gettext), in its own working folder, and returns msgfmt's exit code.
Module Program
    Function Main(ByVal args As String()) As Integer
        Dim p As New Process
        p.StartInfo.FileName = "msgfmt"
        p.StartInfo.UseShellExecute = False
        For Each arg As String In args
            p.StartInfo.Arguments &= " """ & arg & """"
        Next
        p.Start()
        p.WaitForExit()
        Return p.ExitCode
    End Function
End Module
