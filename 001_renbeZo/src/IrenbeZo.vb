''' <summary>
''' What a program hands to the splash screen renbeZo: its name, serial number, versions and
''' licence text.
''' </summary>
Public Interface IrenbeZo
    ReadOnly Property ProductName As String
    ReadOnly Property SerialNo As String
    ReadOnly Property ProgramVersion As ixnoviaVersionInfo
    ReadOnly Property DataBaseVersion As ixnoviaVersionInfo
    ReadOnly Property ReleaseInfo As String
    ReadOnly Property LicenceInfo As String
End Interface
