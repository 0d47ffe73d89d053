' Plain stand-in for DATEV's KrStapV.exe: imports a booking stack.
' KrStapV.exe -Berater:<n> -Mandant:<n> -Jahr:<yyyy> -Sachkontenlaenge:<n> -Datei:<file>
' It takes the stack into its journal KrStapV.journal beside it (a line "#<SHA-256 of the stack>;
' Berater;Mandant;Jahr;file", then the stack's lines), waiting while another holds the journal.
' Exit codes: 0 imported, 1 already imported (the same stack again), 2 file missing, 3 wrong arguments.
Imports System.IO
Imports System.Security.Cryptography

Module KrStapV
    Function Main(ByVal Args As String()) As Integer
        Dim Options As Dictionary(Of String, String) = Args.Where(Function(Arg) Arg.StartsWith("-") AndAlso Arg.Contains(":")).
            ToDictionary(Function(Arg) Arg.Substring(1, Arg.IndexOf(":") - 1).ToLower, Function(Arg) Arg.Substring(Arg.IndexOf(":") + 1).Trim(""""c))
        If Not {"berater", "mandant", "jahr", "datei"}.All(AddressOf Options.ContainsKey) Then Return 3
        If Not File.Exists(Options("datei")) Then Return 2

        Dim Stack As Byte() = File.ReadAllBytes(Options("datei"))
        Dim Hash As String = "#" & BitConverter.ToString(SHA256.Create().ComputeHash(Stack)).Replace("-", "")
        Dim Journal As FileStream = Nothing
        While Journal Is Nothing
            Try
                Journal = New FileStream(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "KrStapV.journal"), FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None)
            Catch ex As IOException
                Threading.Thread.Sleep(200)
            End Try
        End While
        Using Journal
            Dim Reader As New StreamReader(Journal)
            Dim Lines As String() = Reader.ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.None)
            If Lines.Any(Function(Line) Line.StartsWith(Hash & ";")) Then Return 1
            Dim Writer As New StreamWriter(Journal)
            Writer.WriteLine(String.Join(";", Hash, Options("berater"), Options("mandant"), Options("jahr"), Path.GetFileName(Options("datei"))))
            Writer.Write(New StreamReader(New MemoryStream(Stack)).ReadToEnd())
            Writer.Flush()
        End Using
        Return 0
    End Function
End Module
