''' <summary>
''' Entry point that checks the command line, runs the conversion and returns its exit code. It
''' accepts mode GET or SET, a year and a data folder, plus, for SET, an ExportID as the fifth
''' argument. It builds a Converter for the fiscal year starting January 1, initialises it with the
''' folder, checks the licence and runs TransferData. With valid parameters, the protocol is then
''' sent to SQL Server when reachable, printed to the console, and the converter is disposed.
''' Invalid parameters or any caught error give -1.
''' </summary>
Module ModuleMain

    <STAThread>
    Function Main() As Integer
        Dim exportID As String = ""
        Dim returnValue As Integer = 0
        Dim fiscalYear As Date = Nothing
        Dim dataFolder As String = ""

        ' Command() hands over the whole argument string unparsed; TransferData looks in it for
        ' the mode.
        Dim commandLine As String = Command()
        Dim args As IReadOnlyCollection(Of String) = My.Application.CommandLineArgs
        Dim argsOk As Boolean = True
        Dim mode As String = If(args(0), "")

        ' Mode matching ignores case and surrounding spaces, so " Get " is accepted.
        If mode.ToLower.Trim <> "get" AndAlso mode.ToLower.Trim <> "set" Then
            argsOk = False
        End If

        Try
            ' A non-numeric year or a missing folder argument throws here and marks the parameters
            ' invalid instead of ending the program.
            Dim year As Integer = CInt(args(1))
            fiscalYear = New Date(year, 1, 1)
            dataFolder = args(2)

            If mode.ToLower.Trim = "set" Then
                ' SET mode reads the fifth argument (index 4, after -EID) as the ExportID; fewer
                ' arguments throw here and mark the parameters invalid.
                exportID = args(4)
            End If
        Catch ex As Exception
            argsOk = False
        End Try

        If argsOk Then
            Dim dataConverter As New Converter(fiscalYear)

            Try
                dataConverter.Init(dataFolder)

                If dataConverter.CheckLicence Then
                    ' If the licence check fails, returnValue keeps its initial 0.
                    returnValue = dataConverter.TransferData(commandLine, CInt(args(1)), exportID)
                End If

            Catch ex As Exception
                returnValue = -1
                ' The connection is only closed if one was created before the failure.
                If dataConverter.SQLCommunicator.SQLConnection IsNot Nothing Then dataConverter.SQLCommunicator.SQLConnection.Close()
                dataConverter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Der Konverter konnte nicht geladen werden." & vbNewLine _
                                                   + "Bitte verständigen Sie die ixnovia-Kundenbetreuung." & vbNewLine & vbNewLine _
                                                   + "Details:" & vbNewLine _
                                                   + ex.Message & vbNewLine _
                                                   + ex.StackTrace)
            End Try

            Try
                ' This runs even after a failed transfer, so errors logged above still reach the
                ' server.
                If dataConverter.SQLCommunicator.IsSQLAvailable Then dataConverter.Protocol.WriteErrorLogToSqlServer(exportID)
            Catch ex As Exception
                returnValue = -1
                dataConverter.Protocol.AddLogEntry(ProtocolStatus.StatusError, "Bei der Rückübertragung des Protokolls an den SQL-Server ist ein unerwarteter Fehler aufgetreten:" & vbNewLine _
                                                   + ex.Message.Replace("'", "") & vbNewLine _
                                                   + "Bitte verständigen Sie die ixnovia-Kundenbetreuung.")
            End Try

            If dataConverter IsNot Nothing Then
                dataConverter.Protocol.WriteErrorLogToConsole()
                dataConverter.Dispose()
            End If
        Else
            returnValue = -1
            Console.WriteLine("Die von Ihnen eingegebenen Parameter sind ungültig.")
            Console.WriteLine("Für den Abruf von Daten aus Datev geben Sie folgende Parameter an: GET JJJJ")
            Console.WriteLine("Für das Übertragen von Buchungen an Datev geben Sie folgende Parameter an: SET JJJJ -EID 'ExportID'")
        End If

        Return returnValue
    End Function

End Module

''' <summary>
''' AddLogEntry calls in this module use only StatusError.
''' </summary>
Enum ProtocolStatus
    StatusOk = 0
    StatusError = 1
    StatusWarning = 2
    NONE = -1
End Enum
