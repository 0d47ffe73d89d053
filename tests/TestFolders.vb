Imports System.IO

Friend Module TestFolders
    ''' <summary>
    ''' A new empty folder under the temp folder.
    ''' </summary>
    Friend Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "dk11402-tests", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>
    ''' Runs obroLio.exe from the test folder as a user would and returns its exit code and output.
    ''' </summary>
    Friend Function RunObroLio(ByVal Arguments As String) As Tuple(Of Integer, String)
        Dim Start As New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "obroLio.exe"), Arguments) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using Program As Process = Process.Start(Start)
            Dim Output As String = Program.StandardOutput.ReadToEnd()
            Program.WaitForExit()
            Return Tuple.Create(Program.ExitCode, Output)
        End Using
    End Function
End Module
