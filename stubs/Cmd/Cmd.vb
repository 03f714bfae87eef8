' Stand-in for the Windows command shell (cmd.exe) and the printer behind its print command, a host
' and a device that can't be had here. The program writes a page as text on drive C: and starts
' "cmd.exe /c print <file>" (or "cmd.exe /c type <file> > prn") to print it: this puts the file, as
' written, into the print folder /tmp/easyaccount-print, as app.config's mail goes to the pickup
' folder /tmp/easyaccount-mail; one file a job, named by the time it was printed and the file's name.
' Mono's Process.Start finds it as cmd.exe in the PATH, where start.sh and tests/run put bin/Debug.
Module Program
    Const PrintFolder As String = "/tmp/easyaccount-print"

    Function Main(ByVal Args() As String) As Integer
        Dim Command = String.Join(" ", Args)
        Dim FileName As String
        If Command Like "/[cC] [pP][rR][iI][nN][tT] *" AndAlso Args.Length = 3 Then
            FileName = Args(2)
        ElseIf Command Like "/[cC] [tT][yY][pP][eE] * > [pP][rR][nN]" AndAlso Args.Length = 5 Then
            FileName = Args(2)
        Else
            Console.Error.WriteLine("cmd.exe stand-in: only /c print <file> and /c type <file> > prn are carried out: " & Command)
            Return 1
        End If
        ' Mono hands the arguments over as a POSIX shell reads them, so C:\TBText.txt comes as
        ' C:TBText.txt: a name right after the drive is taken from the drive's root.
        If FileName Like "[A-Za-z]:[!\/]*" Then FileName = FileName.Insert(2, "\")
        IO.Directory.CreateDirectory(PrintFolder)
        IO.File.Copy(FileName, IO.Path.Combine(PrintFolder, Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & IO.Path.GetFileName(FileName.Replace("\", "/"))))
        Return 0
    End Function
End Module
