' Stand-in for the maker's library ixnoviaUniversal: a DataSet kept as an XML file in a data
' folder, guarded by a lock file. The version lives in the table tabDataBaseVersion (column Version).
Imports System.IO

Public Class xmlDBManager
    Private Const VERSIONTABLE As String = "tabDataBaseVersion"

    Public Delegate Sub CreateDataBaseCallback(ByVal DataSetToFill As DataSet)
    Public Delegate Function UpdateDataBaseCallback(ByVal DataSetFileName As String, ByVal CurrentDataBaseVersion As String, ByVal RequiredDataBaseVersion As String) As Boolean

    Private ReadOnly _DataPath As String
    Private ReadOnly _DataSet As DataSet
    Private ReadOnly _DataBaseFileName As String
    Private ReadOnly _RequiredDataBaseVersion As String
    Private ReadOnly _LockFileName As String
    Private ReadOnly _CreateDataBase As CreateDataBaseCallback
    Private ReadOnly _UpdateDataBase As UpdateDataBaseCallback
    Private _IsReadonly As Boolean = False
    Private _HoldsLock As Boolean = False

    Public Sub New(ByVal ApplicationName As String, ByVal Caption As String, ByVal DataPath As String, ByVal DataSet As DataSet,
                   ByVal DataBaseFileName As String, ByVal RequiredDataBaseVersion As String, ByVal LockFileName As String,
                   ByVal CreateDataBase As CreateDataBaseCallback, ByVal UpdateDataBase As UpdateDataBaseCallback)
        _DataPath = If(DataPath, "").Trim
        _DataSet = DataSet
        _DataBaseFileName = DataBaseFileName
        _RequiredDataBaseVersion = RequiredDataBaseVersion
        _LockFileName = LockFileName
        _CreateDataBase = CreateDataBase
        _UpdateDataBase = UpdateDataBase
    End Sub

    Public Property LoadWhenLocked As Boolean = False
    Public Property EnableProgressForms As Boolean = True

    Public ReadOnly Property DataPath As String
        Get
            Return _DataPath
        End Get
    End Property

    Public ReadOnly Property IsReadonly As Boolean
        Get
            Return _IsReadonly
        End Get
    End Property

    Private ReadOnly Property DataBaseFile As String
        Get
            Return Path.Combine(_DataPath, _DataBaseFileName)
        End Get
    End Property

    Private ReadOnly Property LockFile As String
        Get
            Return Path.Combine(_DataPath, _LockFileName)
        End Get
    End Property

    Public Sub Load()
        If _DataPath = "" Then Throw New UserAbortedException("Es wurde kein Datenverzeichnis gewählt.")
        Lock()

        If Not File.Exists(DataBaseFile) Then
            Try
                _DataSet.Clear()
                _CreateDataBase(_DataSet)
                SetVersion()
                _DataSet.AcceptChanges()
                _DataSet.WriteXml(DataBaseFile)
            Catch ex As Exception
                Throw New DataBaseCreateException(ex.Message)
            End Try
            Exit Sub
        End If

        _DataSet.Clear()
        _DataSet.ReadXml(DataBaseFile)
        Dim CurrentVersion As String = GetVersion()
        If CurrentVersion <> _RequiredDataBaseVersion Then
            If Not _UpdateDataBase(DataBaseFile, CurrentVersion, _RequiredDataBaseVersion) Then
                Throw New DataBaseUpdateException("Version " & CurrentVersion & " kann nicht auf " & _RequiredDataBaseVersion & " aktualisiert werden.")
            End If
            _DataSet.Clear()
            _DataSet.ReadXml(DataBaseFile)
            SetVersion()
        End If
        _DataSet.AcceptChanges()
    End Sub

    Public Sub Save(ByVal Emergency As Boolean)
        If _IsReadonly Then Exit Sub
        _DataSet.WriteXml(DataBaseFile)
    End Sub

    Public Sub Close()
        If Not _HoldsLock Then Exit Sub
        Try
            File.Delete(LockFile)
            _HoldsLock = False
        Catch ex As Exception
            Throw New DataBaseCanNotUnlockException(ex.Message)
        End Try
    End Sub

    Private Sub Lock()
        If File.Exists(LockFile) Then
            If Not LoadWhenLocked Then Throw New DataBaseCanNotLockException("Die Datenbank wird bereits verwendet: " & LockFile)
            _IsReadonly = True
            Exit Sub
        End If
        Try
            File.WriteAllText(LockFile, Environment.MachineName & ";" & Environment.UserName & ";" & Now.ToString("s"))
            _HoldsLock = True
        Catch ex As Exception
            Throw New DataBaseCanNotLockException(ex.Message)
        End Try
    End Sub

    Private Function GetVersion() As String
        Dim Table As DataTable = _DataSet.Tables(VERSIONTABLE)
        If Table.Rows.Count = 0 OrElse IsDBNull(Table.Rows(0)("Version")) Then Return ""
        Return CStr(Table.Rows(0)("Version"))
    End Function

    Private Sub SetVersion()
        Dim Table As DataTable = _DataSet.Tables(VERSIONTABLE)
        If Table.Rows.Count = 0 Then Table.Rows.Add(Table.NewRow())
        Table.Rows(0)("Version") = _RequiredDataBaseVersion
    End Sub

    Public Class DataBaseCanNotLockException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    Public Class DataBaseCanNotUnlockException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    Public Class UserAbortedException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    Public Class DataBaseUpdateException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class

    Public Class DataBaseCreateException
        Inherits ApplicationException
        Public Sub New(ByVal Message As String)
            MyBase.New(Message)
        End Sub
    End Class
End Class
