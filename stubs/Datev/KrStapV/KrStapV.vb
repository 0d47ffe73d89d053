' Plain stand-in for DATEV's KrStapV.exe: imports a booking stack.
' KrStapV.exe -Berater:<n> -Mandant:<n> -Jahr:<yyyy> -Sachkontenlaenge:<n> -Datei:<file>
' It takes the stack into its journal KrStapV.journal beside it (a line "#<SHA-256 of the stack>;
' Berater;Mandant;Jahr;file", then the stack's lines). While the file KrStapV.lock lies beside it,
' DATEV is busy with another import and it waits.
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
        Dim LockFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "KrStapV.lock")
        While File.Exists(LockFile)
            Threading.Thread.Sleep(200)
        End While
        Dim JournalFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "KrStapV.journal")
        If File.Exists(JournalFile) AndAlso File.ReadLines(JournalFile).Any(Function(Line) Line.StartsWith(Hash & ";")) Then Return 1
        File.AppendAllText(JournalFile, String.Join(";", Hash, Options("berater"), Options("mandant"), Options("jahr"), Path.GetFileName(Options("datei"))) & vbCrLf &
                                        File.ReadAllText(Options("datei")))
        Return 0
    End Function
End Module
