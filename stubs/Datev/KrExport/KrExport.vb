' Plain stand-in for DATEV's KrExport.exe: exports the master data of one data category.
' KrExport.exe -Berater:<n> -Mandant:<n> -Jahr:<yyyy> -Kategorie:<n> -Format:<n> -Von:<n> -Bis:<n> -Sortierung:<n> -Datei:<file>
' It copies the header and the records of Stammdaten_<Kategorie>.csv (beside it; semicolon-separated,
' first column the account number) whose account lies within Von..Bis (Bis 0: no upper limit) into
' the file. Exit codes: 0 done, 1 wrong arguments, 2 no master data for the category.
Imports System.IO

Module KrExport
    Function Main(ByVal Args As String()) As Integer
        Dim Options As Dictionary(Of String, String) = Args.Where(Function(Arg) Arg.StartsWith("-") AndAlso Arg.Contains(":")).
            ToDictionary(Function(Arg) Arg.Substring(1, Arg.IndexOf(":") - 1).ToLower, Function(Arg) Arg.Substring(Arg.IndexOf(":") + 1).Trim(""""c))
        Dim FromNo, ToNo As Long
        If Not {"kategorie", "von", "bis", "datei"}.All(AddressOf Options.ContainsKey) OrElse
           Not Long.TryParse(Options("von"), FromNo) OrElse Not Long.TryParse(Options("bis"), ToNo) Then Return 1

        Dim MasterData As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Stammdaten_" & Options("kategorie") & ".csv")
        If Not File.Exists(MasterData) Then Return 2
        Dim Lines As String() = File.ReadAllLines(MasterData)
        Dim Records = Lines.Skip(1).Where(Function(Line)
                                              Dim Account As Long
                                              Return Long.TryParse(Line.Split(";"c)(0).Trim(""""c), Account) AndAlso Account >= FromNo AndAlso (ToNo = 0 OrElse Account <= ToNo)
                                          End Function)
        File.WriteAllLines(Options("datei"), Lines.Take(1).Concat(Records))
        Return 0
    End Function
End Module
