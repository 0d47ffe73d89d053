' Tests the renbeZo class, which is built from an IrenbeZo object and a number of seconds, and the
' ixnoviaVersionInfo range checks. Constructing renbeZo blocks for about the given time and then
' exposes the object's values as formatted strings.
Imports renbeZo

Public Class RenbeZoTests
    ''' <summary>
    ''' Holds a complete set of default values; each refusal test blanks exactly one of them with a
    ''' With initializer.
    ''' </summary>
    Private Class SplashObject
        Implements IrenbeZo
        Public Property ProductName As String = "obroLio für LOGA" Implements IrenbeZo.ProductName
        Public Property SerialNo As String = "030620" Implements IrenbeZo.SerialNo
        Public Property ProgramVersion As New ixnoviaVersionInfo(17, 3, 1) Implements IrenbeZo.ProgramVersion
        ''' <summary>
        ''' Left as Nothing so the test can check that a missing database version turns into an
        ''' empty string.
        ''' </summary>
        Public Property DataBaseVersion As ixnoviaVersionInfo = Nothing Implements IrenbeZo.DataBaseVersion
        Public Property ReleaseInfo As String = "Beta" Implements IrenbeZo.ReleaseInfo
        Public Property LicenceInfo As String = "" Implements IrenbeZo.LicenceInfo
    End Class

    <Fact>
    Public Sub SplashClosesItselfAndCarriesTheValues()
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Dim Splash As New renbeZo.renbeZo(New SplashObject, 1)
        ' A duration of 1 must keep the constructor busy for at least 0.9 s; the upper bound of 10
        ' s leaves room for slow machines.
        Assert.InRange(Watch.Elapsed.TotalSeconds, 0.9, 10)
        ' The version string and ReleaseInfo are joined with " - ".
        Assert.Equal("17.3.1 - Beta", Splash.ProgramVersion)
        Assert.Equal("", Splash.DataBaseVersion)
        Assert.Equal("030620", Splash.SerialNo)
    End Sub

    <Fact>
    Public Sub SplashRefusesIncompleteObjects()
        ' A missing object gives an ArgumentException, while incomplete values give an
        ' ApplicationException.
        Assert.Throws(Of ArgumentException)(Function() New renbeZo.renbeZo(Nothing, 1))
        Assert.Throws(Of ApplicationException)(Function() New renbeZo.renbeZo(New SplashObject With {.ProductName = " "}, 1))
        Assert.Throws(Of ApplicationException)(Function() New renbeZo.renbeZo(New SplashObject With {.SerialNo = ""}, 1))
        ' A duration of 0 is refused just like a missing name or serial number.
        Assert.Throws(Of ApplicationException)(Function() New renbeZo.renbeZo(New SplashObject, 0))
    End Sub

    <Fact>
    Public Sub VersionInfoChecksItsRanges()
        Assert.Equal("5.3.12", New ixnoviaVersionInfo(5, 3, 12).VersionString)
        ' 100 for the first part, 0 for the second part and 1000 for the third part are each
        ' outside the accepted range.
        Assert.Throws(Of ApplicationException)(Function() New ixnoviaVersionInfo(100, 1, 1))
        Assert.Throws(Of ApplicationException)(Function() New ixnoviaVersionInfo(17, 0, 1))
        Assert.Throws(Of ApplicationException)(Function() New ixnoviaVersionInfo(17, 3, 1000))
    End Sub
End Class
